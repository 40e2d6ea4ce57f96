' Defines a serializable typed DataSet that holds one table, named 750_013, through nested typed
' table and row classes that give named access to its 86 columns. There are two ways to build the
' table. InitClass creates it from scratch. Deserialization rebuilds it from an XML schema string,
' then runs a Merge and InitVars, which binds the cached column fields by name. The table has
' string, Int16, Decimal, Int64 and Int32 columns, a three-column primary key over ChiavePadre,
' ChiaveCustom and Sys_NumArc, and an auto-numbered Sys_Identity. Row properties read the raw
' field, pass it to DataRowBase helpers and store the result back in the same column. The cached
' column references must be rebound with InitVars after any step that replaces the table or its
' columns, as Clone and deserialization do.
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' The set is marked serializable, so on deserialization the runtime calls the protected
''' constructor taking SerializationInfo, which rebuilds the table from the schema text stored under
''' XmlSchema. DebuggerStepThrough makes the debugger step over the members of this class instead of
''' into them.
''' </summary>
<System.Serializable()> _
<System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_013
    Inherits DataSetBase
    ''' <summary>
    ''' Typed reference to the single table of the set. InitClass fills it when the set is built
    ''' from scratch, and InitVars fills it after deserialization or cloning. It is Nothing whenever
    ''' Tables holds no table named 750_013, and the _750_013 property then returns Nothing.
    ''' </summary>
    Private dt750_013 As _750_013DataTable

#Region " Costruttori "
    ''' <summary>
    ''' Builds the set from scratch. InitClass names the set, turns on constraint checks and adds
    ''' one empty _750_013 table that already has all its columns and its key constraint.
    ''' </summary>
    Public Sub New()
        InitClass()
    End Sub
    ''' <summary>
    ''' Rebuilds the set during deserialization, and the schema string decides which path runs. With
    ''' a schema, the table and its columns come from the XML. Without one, InitClass builds the
    ''' default layout. Both paths end with GetSerializationData receiving the same info and
    ''' context.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' info.GetValue throws SerializationException when the stream has no entry named XmlSchema
        ' at all, so the Else branch runs only when the entry exists but holds Nothing.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (strSchema Is Nothing) Then
            ' The temporary DataSet only parses the schema. Its tables are never handed out, and
            ' the Merge below copies the needed structure into this instance.
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' Only a table named exactly 750_013 gets the typed class. Any other table in the
            ' schema reaches this set only through the Merge, as a plain DataTable that the typed
            ' properties never see.
            If (Not (ds.Tables("750_013")) Is Nothing) Then
                ' The typed table must be in Tables before the Merge, so that Merge matches it by
                ' name and fills in its columns instead of adding a plain DataTable of the same
                ' name. The constructor used here copies only the name, so the table starts with
                ' no columns.
                Tables.Add(New _750_013DataTable(ds.Tables("750_013")))
            End If
            ' The set name and the constraint setting come from the schema, not from InitClass. A
            ' schema with EnforceConstraints False therefore leaves the key constraint unchecked
            ' on the rebuilt set.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False and MissingSchemaAction.Add, every column the schema
            ' defines is copied into the matching table, and any table the set lacks is added.
            ' Because the temporary set was only given a schema, no rows arrive through this call.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must follow the Merge. Before it runs, the column fields of the table are
            ' still Nothing, and any typed row property would fail when it dereferences one of
            ' them.
            InitVars()
        Else
            ' Without a schema, the set gets the same layout as a freshly constructed one,
            ' including the key constraint and the auto-numbered column.
            InitClass()
        End If
        ' DataSet.GetSerializationData loads the row data from info into the tables built above.
        ' It runs last so that the rows land in a table whose columns and typed fields already
        ' exist.
        GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds dt750_013 by name, then lets the table rebind its own column fields. The
    ''' deserialization constructor and Clone call it, and any code that swaps the table in Tables
    ''' must call it as well.
    ''' </summary>
    Friend Sub InitVars()
        ' Tables("750_013") returns Nothing for an unknown name, so the cast then yields Nothing
        ' without error. A table of that name that is a plain DataTable rather than the typed
        ' class makes the cast throw InvalidCastException.
        dt750_013 = CType(Tables("750_013"), _750_013DataTable)
        ' The Nothing check lets InitVars run without failing on a set whose schema carried no
        ' 750_013 table.
        If Not dt750_013 Is Nothing Then dt750_013.InitVars()
    End Sub

    ''' <summary>
    ''' Default layout, used by the public constructor and by deserialization when no schema was
    ''' stored.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_013"
        ' With EnforceConstraints True, the key constraint is checked on every Add and on every
        ' change to a key column. A duplicate key therefore throws at once rather than at a later
        ' commit.
        Me.EnforceConstraints = True

        ' The table is created with all its columns already in place, so unlike the
        ' deserialization path no Merge or InitVars is needed, and the field already points at the
        ' instance added to Tables.
        dt750_013 = New _750_013DataTable()
        Tables.Add(dt750_013)

    End Sub
#End Region

    'questa serve x dire che non deve serializzare le datatables. 
    'Lo facciamo noi e x tutte le tabelle filtrando solo i campi che ci interessano
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Relations are left out of serialization in the same way as Tables. InitClass defines no
    ''' relations, so a set built in code has none to write.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Finds a table of this set by bridator exact runtime type.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        ' Tables is walked in collection order, and the first table whose runtime type equals
        ' objtype is returned. The match is exact. GetType(ds750_013._750_013DataTable) finds the
        ' 750_013 table, while GetType(DataTableBase) finds nothing, because no table has exactly
        ' that type. With no match, or with an empty Tables, the result is Nothing.
        Dim i As DataTable

        For Each i In Tables
            If Object.Equals(i.GetType(), objtype) Then
                ' The cast assumes the matched type derives from DataTableBase. Passing
                ' GetType(DataTable) while a plain DataTable added by a Merge is present makes it
                ' throw InvalidCastException.
                Return CType(i, DataTableBase)
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field instead of looking in Tables, so it reflects the last InitClass or
    ''' InitVars. After the table is removed from Tables, the property keeps returning the old
    ''' instance until InitVars runs again.
    ''' </summary>
    Public ReadOnly Property _750_013() As _750_013DataTable
        Get
            Return dt750_013
        End Get
    End Property

    ''' <summary>
    ''' Copies structure only, as DataSet.Clone does: the result has the table, its columns and
    ''' constraints but no rows.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' MyBase.Clone creates the new instance from the runtime type of this set, so the result
        ' is a ds750_013 and the cast holds.
        Dim oDs As ds750_013 = CType(MyBase.Clone(), ds750_013)
        ' InitVars points the dt750_013 field of the clone at the table the clone actually holds,
        ' so the _750_013 property of the clone returns its own table.
        oDs.InitVars()
        Return oDs
    End Function

#Region " _750_013DataTable "
    ''' <summary>
    ''' Typed table for 750_013. It implements IEnumerable so that a For Each over the table itself
    ''' walks its rows. Its column fields are filled either by InitClass in the parameterless
    ''' constructor or by InitVars after a schema-driven build.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_013DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each dc field caches one column, so the Column accessors and the row properties reach
        ''' columns without a lookup by name. Every field is Nothing until InitClass or InitVars has
        ''' run.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn

        ''' <summary>
        ''' Calc_K is Int16 and Part is Decimal. Every field from Reddito to N17c42 is Int64, and
        ''' the row properties expose these as Short, Decimal and Long.
        ''' </summary>
        Private dcCalc_K As DataColumn
        Private dcPart As DataColumn
        Private dcReddito As DataColumn
        Private dcReddIrpef As DataColumn
        Private dcReddIrpefNoImpr As DataColumn
        Private dcRedMin As DataColumn
        Private dcRitAcc As DataColumn
        Private dcAltriCred As DataColumn
        Private dcCreImp_Tot As DataColumn
        Private dcTassSep As DataColumn
        Private dcTassSepAcc As DataColumn
        Private dcCreImpAreeSva As DataColumn
        Private dcN16Somme As DataColumn
        Private dcN16Contr As DataColumn
        Private dcN16Inden As DataColumn
        Private dcN16Enasarco As DataColumn
        Private dcN19c2 As DataColumn
        Private dcN16c1 As DataColumn
        Private dcTotOneriDeduc As DataColumn
        Private dcN17c25 As DataColumn
        Private dcN20c2 As DataColumn
        Private dcN17c10 As DataColumn
        Private dcN17c11 As DataColumn
        Private dcN17c12 As DataColumn
        Private dcN17c13 As DataColumn
        Private dcN17c14 As DataColumn
        Private dcN17c16 As DataColumn
        Private dcN17c17 As DataColumn
        Private dcN17c24 As DataColumn
        Private dcN17c2 As DataColumn
        Private dcN17c4 As DataColumn
        Private dcN17c3 As DataColumn
        Private dcN17MutuiImm As DataColumn
        Private dcN17MutuiMan As DataColumn
        Private dcN17MutuiAgr As DataColumn
        Private dcN17MutuiAgrNew As DataColumn
        Private dcN17ErogCalamStraord As DataColumn
        Private dcN17ErogSocc As DataColumn
        Private dcN17ErogVenezia As DataColumn
        Private dcN17Spese As DataColumn
        Private dcN17ErogStudio As DataColumn
        Private dcN17ErogSpett As DataColumn
        Private dcN17ErogMusic As DataColumn
        Private dcN17ErogCalam As DataColumn
        Private dcN17AltriOneri As DataColumn
        Private dcN17c26 As DataColumn
        Private dcN17c5 As DataColumn
        Private dcN17c6 As DataColumn
        Private dcN17c7 As DataColumn
        Private dcN17c8 As DataColumn
        Private dcN17c37 As DataColumn
        Private dcN17c38 As DataColumn
        Private dcN17c22 As DataColumn
        Private dcN17c23 As DataColumn
        Private dcN17Verde As DataColumn
        Private dcN17VerdeCond As DataColumn
        Private dcN17ErogONLUS As DataColumn
        Private dcN17ErogOV As DataColumn
        Private dcN17c15 As DataColumn
        Private dcN17c18 As DataColumn
        Private dcN17c19 As DataColumn
        Private dcN17c20 As DataColumn
        Private dcN17c21 As DataColumn
        Private dcN25 As DataColumn
        Private dcN17c28 As DataColumn
        Private dcTotOneriDetr As DataColumn
        Private dcN17c29 As DataColumn
        Private dcN17c30 As DataColumn
        Private dcN17c31 As DataColumn
        Private dcN17c32 As DataColumn
        Private dcN17c33 As DataColumn
        Private dcN17c34 As DataColumn
        Private dcN17c35 As DataColumn
        Private dcN17c36 As DataColumn
        Private dcN17c40 As DataColumn
        Private dcN17c41 As DataColumn
        Private dcN17c42 As DataColumn

        ''' <summary>
        ''' Sys_NumArc is the third key column, Sys_Identity is auto-numbered, and Sys_NumDic is
        ''' required in every row.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

#Region " Costruttori "
        ''' <summary>
        ''' Builds the default table: the name 750_013, then all columns and the key constraint
        ''' through InitClass, then the base-class settings.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_013")
            'provvisorio
            InitClass()
            ' These five base properties are set to the same values by the other constructor. A
            ' change to one list has to be repeated in the other, or tables rebuilt by
            ' deserialization will carry different settings from tables built in code.
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Only the TableName of the argument is used. Neither bridator columns nor bridator rows are taken,
        ''' and InitVars is not called here. This constructor relies on a later Merge to add the
        ''' columns and on the data set's InitVars to bind them.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            ' InitClass is not called here. The key constraint and the Sys_Identity auto-numbering
            ' therefore exist on a table built this way only if the schema later passed to Merge
            ' defines them.
            MyBase.New(table.TableName)
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Binds every dc field to the column of the same name. A name missing from Columns leaves
        ''' bridator field Nothing, and the matching row property then fails on bridator first use. Call this
        ''' again after anything that replaces the columns, such as Merge or Clone.
        ''' </summary>
        Friend Sub InitVars()
            ' The names must match those used in InitClass and in any stored schema. Columns(name)
            ' tries an exact match first and otherwise accepts a match that differs only in case,
            ' provided that match is unique.
            dcFLAG = Columns("FLAG")
            dcDatVar = Columns("DatVar")
            dcOraVar = Columns("OraVar")
            dcFlagEdit = Columns("FlagEdit")
            dcChiavePadre = Columns("ChiavePadre")
            dcChiaveCustom = Columns("ChiaveCustom")
            dcCalc_K = Columns("Calc_K")
            dcPart = Columns("Part")
            dcReddito = Columns("Reddito")
            dcReddIrpef = Columns("ReddIrpef")
            dcReddIrpefNoImpr = Columns("ReddIrpefNoImpr")
            dcRedMin = Columns("RedMin")
            dcRitAcc = Columns("RitAcc")
            dcAltriCred = Columns("AltriCred")
            dcCreImp_Tot = Columns("CreImp_Tot")
            dcTassSep = Columns("TassSep")
            dcTassSepAcc = Columns("TassSepAcc")
            dcCreImpAreeSva = Columns("CreImpAreeSva")
            dcN16Somme = Columns("N16Somme")
            dcN16Contr = Columns("N16Contr")
            dcN16Inden = Columns("N16Inden")
            dcN16Enasarco = Columns("N16Enasarco")
            dcN19c2 = Columns("N19c2")
            dcN16c1 = Columns("N16c1")
            dcTotOneriDeduc = Columns("TotOneriDeduc")
            dcN17c25 = Columns("N17c25")
            dcN20c2 = Columns("N20c2")
            dcN17c10 = Columns("N17c10")
            dcN17c11 = Columns("N17c11")
            dcN17c12 = Columns("N17c12")
            dcN17c13 = Columns("N17c13")
            dcN17c14 = Columns("N17c14")
            dcN17c16 = Columns("N17c16")
            dcN17c17 = Columns("N17c17")
            dcN17c24 = Columns("N17c24")
            dcN17c2 = Columns("N17c2")
            dcN17c4 = Columns("N17c4")
            dcN17c3 = Columns("N17c3")
            dcN17MutuiImm = Columns("N17MutuiImm")
            dcN17MutuiMan = Columns("N17MutuiMan")
            dcN17MutuiAgr = Columns("N17MutuiAgr")
            dcN17MutuiAgrNew = Columns("N17MutuiAgrNew")
            dcN17ErogCalamStraord = Columns("N17ErogCalamStraord")
            dcN17ErogSocc = Columns("N17ErogSocc")
            dcN17ErogVenezia = Columns("N17ErogVenezia")
            dcN17Spese = Columns("N17Spese")
            dcN17ErogStudio = Columns("N17ErogStudio")
            dcN17ErogSpett = Columns("N17ErogSpett")
            dcN17ErogMusic = Columns("N17ErogMusic")
            dcN17ErogCalam = Columns("N17ErogCalam")
            dcN17AltriOneri = Columns("N17AltriOneri")
            dcN17c26 = Columns("N17c26")
            dcN17c5 = Columns("N17c5")
            dcN17c6 = Columns("N17c6")
            dcN17c7 = Columns("N17c7")
            dcN17c8 = Columns("N17c8")
            dcN17c37 = Columns("N17c37")
            dcN17c38 = Columns("N17c38")
            dcN17c22 = Columns("N17c22")
            dcN17c23 = Columns("N17c23")
            dcN17Verde = Columns("N17Verde")
            dcN17VerdeCond = Columns("N17VerdeCond")
            dcN17ErogONLUS = Columns("N17ErogONLUS")
            dcN17ErogOV = Columns("N17ErogOV")
            dcN17c15 = Columns("N17c15")
            dcN17c18 = Columns("N17c18")
            dcN17c19 = Columns("N17c19")
            dcN17c20 = Columns("N17c20")
            dcN17c21 = Columns("N17c21")
            dcN25 = Columns("N25")
            dcN17c28 = Columns("N17c28")
            dcTotOneriDetr = Columns("TotOneriDetr")
            dcN17c29 = Columns("N17c29")
            dcN17c30 = Columns("N17c30")
            dcN17c31 = Columns("N17c31")
            dcN17c32 = Columns("N17c32")
            dcN17c33 = Columns("N17c33")
            dcN17c34 = Columns("N17c34")
            dcN17c35 = Columns("N17c35")
            dcN17c36 = Columns("N17c36")
            dcN17c40 = Columns("N17c40")
            dcN17c41 = Columns("N17c41")
            dcN17c42 = Columns("N17c42")
            ' The three Sys_ columns are bound last, as they are added last in InitClass. Each
            ' line binds by name, so the order of these lines has no effect on the result.
            dcSys_NumArc = Columns("Sys_NumArc")
            dcSys_Identity = Columns("Sys_Identity")
            dcSys_NumDic = Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Adds 86 columns, and their order fixes their ItemArray positions. FLAG to ChiavePadre
        ''' take 0 to 4 and ChiaveCustom takes 5. Calc_K is 6 and Part is 7. The 75 Int64 columns
        ''' from Reddito to N17c42 take 8 to 82, and Sys_NumArc, Sys_Identity and Sys_NumDic take 83
        ''' to 85. A table built from a schema follows the order of that schema instead.
        ''' </summary>
        Private Sub InitClass()
            ' MappingType.Element writes the column as an XML element when the set is saved as
            ' XML. No default value is given here or on any other column, so every field starts as
            ' DBNull in a new row unless auto-numbered.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' With MaxLength 1, storing a two-character string such as "AB" throws
            ' ArgumentException. The other string columns follow the same rule with their own
            ' limits.
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVar holds at most 6 characters: "123456" fits and "1234567" is refused.
            dcDatVar.MaxLength = 6
            Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' OraVar holds at most 4 characters: "1234" fits and "12345" is refused.
            dcOraVar.MaxLength = 4
            Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Columns.Add(dcFlagEdit)
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ChiavePadre is the first of the three key columns and holds at most 4 characters.
            dcChiavePadre.MaxLength = 4
            ' The PK entry is plain metadata in ExtendedProperties for code that reads it. The
            ' table itself enforces its key only through the UniqueConstraint added at the end of
            ' InitClass.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ChiaveCustom is the second key column and holds at most 3 characters.
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)
            ' Calc_K is Int16, and only bridator setter limits it to 0 and 1.
            dcCalc_K = New DataColumn("Calc_K", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalc_K)
            ' Part is the only Decimal column, so its row properties use GetFieldDec and keep
            ' decimal places.
            dcPart = New DataColumn("Part", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcPart)
            ' Reddito opens the run of Int64 columns. Each of them holds values from
            ' -9,223,372,036,854,775,808 to 9,223,372,036,854,775,807, and a value that cannot be
            ' converted into that range is refused when stored.
            dcReddito = New DataColumn("Reddito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcReddito)
            dcReddIrpef = New DataColumn("ReddIrpef", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcReddIrpef)
            dcReddIrpefNoImpr = New DataColumn("ReddIrpefNoImpr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcReddIrpefNoImpr)
            dcRedMin = New DataColumn("RedMin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcRedMin)
            dcRitAcc = New DataColumn("RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcRitAcc)
            dcAltriCred = New DataColumn("AltriCred", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcAltriCred)
            ' CreImp_Tot is a stored Int64 with no Expression set, so the table never computes it
            ' from other columns. It changes only when written.
            dcCreImp_Tot = New DataColumn("CreImp_Tot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCreImp_Tot)
            dcTassSep = New DataColumn("TassSep", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTassSep)
            dcTassSepAcc = New DataColumn("TassSepAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTassSepAcc)
            dcCreImpAreeSva = New DataColumn("CreImpAreeSva", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCreImpAreeSva)
            dcN16Somme = New DataColumn("N16Somme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN16Somme)
            dcN16Contr = New DataColumn("N16Contr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN16Contr)
            dcN16Inden = New DataColumn("N16Inden", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN16Inden)
            dcN16Enasarco = New DataColumn("N16Enasarco", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN16Enasarco)
            dcN19c2 = New DataColumn("N19c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN19c2)
            dcN16c1 = New DataColumn("N16c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN16c1)
            ' TotOneriDeduc is likewise a stored column with no Expression. Its value comes only
            ' from assignments, never from the columns around it.
            dcTotOneriDeduc = New DataColumn("TotOneriDeduc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTotOneriDeduc)
            dcN17c25 = New DataColumn("N17c25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c25)
            dcN20c2 = New DataColumn("N20c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN20c2)
            dcN17c10 = New DataColumn("N17c10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c10)
            dcN17c11 = New DataColumn("N17c11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c11)
            dcN17c12 = New DataColumn("N17c12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c12)
            dcN17c13 = New DataColumn("N17c13", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c13)
            dcN17c14 = New DataColumn("N17c14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c14)
            dcN17c16 = New DataColumn("N17c16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c16)
            dcN17c17 = New DataColumn("N17c17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c17)
            dcN17c24 = New DataColumn("N17c24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c24)
            dcN17c2 = New DataColumn("N17c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c2)
            dcN17c4 = New DataColumn("N17c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c4)
            dcN17c3 = New DataColumn("N17c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c3)
            dcN17MutuiImm = New DataColumn("N17MutuiImm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17MutuiImm)
            dcN17MutuiMan = New DataColumn("N17MutuiMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17MutuiMan)
            dcN17MutuiAgr = New DataColumn("N17MutuiAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17MutuiAgr)
            dcN17MutuiAgrNew = New DataColumn("N17MutuiAgrNew", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17MutuiAgrNew)
            dcN17ErogCalamStraord = New DataColumn("N17ErogCalamStraord", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17ErogCalamStraord)
            dcN17ErogSocc = New DataColumn("N17ErogSocc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17ErogSocc)
            dcN17ErogVenezia = New DataColumn("N17ErogVenezia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17ErogVenezia)
            dcN17Spese = New DataColumn("N17Spese", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17Spese)
            dcN17ErogStudio = New DataColumn("N17ErogStudio", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17ErogStudio)
            dcN17ErogSpett = New DataColumn("N17ErogSpett", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17ErogSpett)
            dcN17ErogMusic = New DataColumn("N17ErogMusic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17ErogMusic)
            dcN17ErogCalam = New DataColumn("N17ErogCalam", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17ErogCalam)
            dcN17AltriOneri = New DataColumn("N17AltriOneri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17AltriOneri)
            dcN17c26 = New DataColumn("N17c26", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c26)
            dcN17c5 = New DataColumn("N17c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c5)
            dcN17c6 = New DataColumn("N17c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c6)
            dcN17c7 = New DataColumn("N17c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c7)
            dcN17c8 = New DataColumn("N17c8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c8)
            dcN17c37 = New DataColumn("N17c37", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c37)
            dcN17c38 = New DataColumn("N17c38", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c38)
            dcN17c22 = New DataColumn("N17c22", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c22)
            dcN17c23 = New DataColumn("N17c23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c23)
            dcN17Verde = New DataColumn("N17Verde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17Verde)
            dcN17VerdeCond = New DataColumn("N17VerdeCond", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17VerdeCond)
            dcN17ErogONLUS = New DataColumn("N17ErogONLUS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17ErogONLUS)
            dcN17ErogOV = New DataColumn("N17ErogOV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17ErogOV)
            dcN17c15 = New DataColumn("N17c15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c15)
            dcN17c18 = New DataColumn("N17c18", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c18)
            dcN17c19 = New DataColumn("N17c19", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c19)
            dcN17c20 = New DataColumn("N17c20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c20)
            dcN17c21 = New DataColumn("N17c21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c21)
            dcN25 = New DataColumn("N25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN25)
            dcN17c28 = New DataColumn("N17c28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c28)
            ' TotOneriDetr is also a stored column with no Expression. Nothing in the table keeps
            ' it in step with other fields.
            dcTotOneriDetr = New DataColumn("TotOneriDetr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTotOneriDetr)
            dcN17c29 = New DataColumn("N17c29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c29)
            dcN17c30 = New DataColumn("N17c30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c30)
            dcN17c31 = New DataColumn("N17c31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c31)
            dcN17c32 = New DataColumn("N17c32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c32)
            dcN17c33 = New DataColumn("N17c33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c33)
            dcN17c34 = New DataColumn("N17c34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c34)
            dcN17c35 = New DataColumn("N17c35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c35)
            dcN17c36 = New DataColumn("N17c36", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c36)
            dcN17c40 = New DataColumn("N17c40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c40)
            dcN17c41 = New DataColumn("N17c41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c41)
            dcN17c42 = New DataColumn("N17c42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcN17c42)

            ' Sys_NumArc holds at most 3 characters and is the third column of the key constraint,
            ' so it takes part in FindByKey lookups and in duplicate checks.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)

            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' AllowDBNull False together with AutoIncrement means a new row never lacks a value
            ' here, because NewRow fills it.
            dcSys_Identity.AllowDBNull = False
            ' Numbers are handed out when NewRow creates a row, not when the row is added. Three
            ' New_750_013Row calls give 1, 2 and 3, and if the second row is discarded, the rows
            ' added carry 1 and 3.
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)

            ' Sys_NumDic has no default and does not accept DBNull. Every row must receive a value
            ' before Add_750_013Row, or the Add throws NoNullAllowedException.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)

            ' The final True makes this constraint the primary key of the table. That also sets
            ' AllowDBNull False on the three columns and lets Rows.Find look rows up by them.
            ' Comparison ignores case by default, so the keys ("A1","B1","001") and
            ' ("a1","b1","001") count as duplicates.
            Constraints.Add(New UniqueConstraint("Uqc750_013", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
        End Sub
#End Region

#Region " Metodi e Properties per l'accesso alle colonne della tabella "

        ''' <summary>
        ''' Each accessor returns its cached column field. The field holds Nothing until InitClass
        ''' or InitVars has run, and every row property reaches its column through one of these
        ''' accessors.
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
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property
        ''' <summary>
        ''' Calc_KColumn returns the Int16 column. The 0-or-1 rule for Calc_K lives only in the row
        ''' setter, so a value stored directly through this column object is not checked.
        ''' </summary>
        Public ReadOnly Property Calc_KColumn() As DataColumn
            Get
                Return dcCalc_K
            End Get
        End Property
        Public ReadOnly Property PartColumn() As DataColumn
            Get
                Return dcPart
            End Get
        End Property
        Public ReadOnly Property RedditoColumn() As DataColumn
            Get
                Return dcReddito
            End Get
        End Property
        Public ReadOnly Property ReddIrpefColumn() As DataColumn
            Get
                Return dcReddIrpef
            End Get
        End Property
        Public ReadOnly Property ReddIrpefNoImprColumn() As DataColumn
            Get
                Return dcReddIrpefNoImpr
            End Get
        End Property
        Public ReadOnly Property RedMinColumn() As DataColumn
            Get
                Return dcRedMin
            End Get
        End Property
        Public ReadOnly Property RitAccColumn() As DataColumn
            Get
                Return dcRitAcc
            End Get
        End Property
        Public ReadOnly Property AltriCredColumn() As DataColumn
            Get
                Return dcAltriCred
            End Get
        End Property
        Public ReadOnly Property CreImp_TotColumn() As DataColumn
            Get
                Return dcCreImp_Tot
            End Get
        End Property
        Public ReadOnly Property TassSepColumn() As DataColumn
            Get
                Return dcTassSep
            End Get
        End Property
        Public ReadOnly Property TassSepAccColumn() As DataColumn
            Get
                Return dcTassSepAcc
            End Get
        End Property
        Public ReadOnly Property CreImpAreeSvaColumn() As DataColumn
            Get
                Return dcCreImpAreeSva
            End Get
        End Property
        Public ReadOnly Property N16SommeColumn() As DataColumn
            Get
                Return dcN16Somme
            End Get
        End Property
        Public ReadOnly Property N16ContrColumn() As DataColumn
            Get
                Return dcN16Contr
            End Get
        End Property
        Public ReadOnly Property N16IndenColumn() As DataColumn
            Get
                Return dcN16Inden
            End Get
        End Property
        Public ReadOnly Property N16EnasarcoColumn() As DataColumn
            Get
                Return dcN16Enasarco
            End Get
        End Property
        Public ReadOnly Property N19c2Column() As DataColumn
            Get
                Return dcN19c2
            End Get
        End Property
        Public ReadOnly Property N16c1Column() As DataColumn
            Get
                Return dcN16c1
            End Get
        End Property
        Public ReadOnly Property TotOneriDeducColumn() As DataColumn
            Get
                Return dcTotOneriDeduc
            End Get
        End Property
        Public ReadOnly Property N17c25Column() As DataColumn
            Get
                Return dcN17c25
            End Get
        End Property
        Public ReadOnly Property N20c2Column() As DataColumn
            Get
                Return dcN20c2
            End Get
        End Property
        Public ReadOnly Property N17c10Column() As DataColumn
            Get
                Return dcN17c10
            End Get
        End Property
        Public ReadOnly Property N17c11Column() As DataColumn
            Get
                Return dcN17c11
            End Get
        End Property
        Public ReadOnly Property N17c12Column() As DataColumn
            Get
                Return dcN17c12
            End Get
        End Property
        Public ReadOnly Property N17c13Column() As DataColumn
            Get
                Return dcN17c13
            End Get
        End Property
        Public ReadOnly Property N17c14Column() As DataColumn
            Get
                Return dcN17c14
            End Get
        End Property
        Public ReadOnly Property N17c16Column() As DataColumn
            Get
                Return dcN17c16
            End Get
        End Property
        Public ReadOnly Property N17c17Column() As DataColumn
            Get
                Return dcN17c17
            End Get
        End Property
        Public ReadOnly Property N17c24Column() As DataColumn
            Get
                Return dcN17c24
            End Get
        End Property
        Public ReadOnly Property N17c2Column() As DataColumn
            Get
                Return dcN17c2
            End Get
        End Property
        Public ReadOnly Property N17c4Column() As DataColumn
            Get
                Return dcN17c4
            End Get
        End Property
        Public ReadOnly Property N17c3Column() As DataColumn
            Get
                Return dcN17c3
            End Get
        End Property
        Public ReadOnly Property N17MutuiImmColumn() As DataColumn
            Get
                Return dcN17MutuiImm
            End Get
        End Property
        Public ReadOnly Property N17MutuiManColumn() As DataColumn
            Get
                Return dcN17MutuiMan
            End Get
        End Property
        Public ReadOnly Property N17MutuiAgrColumn() As DataColumn
            Get
                Return dcN17MutuiAgr
            End Get
        End Property
        Public ReadOnly Property N17MutuiAgrNewColumn() As DataColumn
            Get
                Return dcN17MutuiAgrNew
            End Get
        End Property
        Public ReadOnly Property N17ErogCalamStraordColumn() As DataColumn
            Get
                Return dcN17ErogCalamStraord
            End Get
        End Property
        Public ReadOnly Property N17ErogSoccColumn() As DataColumn
            Get
                Return dcN17ErogSocc
            End Get
        End Property
        Public ReadOnly Property N17ErogVeneziaColumn() As DataColumn
            Get
                Return dcN17ErogVenezia
            End Get
        End Property
        Public ReadOnly Property N17SpeseColumn() As DataColumn
            Get
                Return dcN17Spese
            End Get
        End Property
        Public ReadOnly Property N17ErogStudioColumn() As DataColumn
            Get
                Return dcN17ErogStudio
            End Get
        End Property
        Public ReadOnly Property N17ErogSpettColumn() As DataColumn
            Get
                Return dcN17ErogSpett
            End Get
        End Property
        Public ReadOnly Property N17ErogMusicColumn() As DataColumn
            Get
                Return dcN17ErogMusic
            End Get
        End Property
        Public ReadOnly Property N17ErogCalamColumn() As DataColumn
            Get
                Return dcN17ErogCalam
            End Get
        End Property
        Public ReadOnly Property N17AltriOneriColumn() As DataColumn
            Get
                Return dcN17AltriOneri
            End Get
        End Property
        Public ReadOnly Property N17c26Column() As DataColumn
            Get
                Return dcN17c26
            End Get
        End Property
        Public ReadOnly Property N17c5Column() As DataColumn
            Get
                Return dcN17c5
            End Get
        End Property
        Public ReadOnly Property N17c6Column() As DataColumn
            Get
                Return dcN17c6
            End Get
        End Property
        Public ReadOnly Property N17c7Column() As DataColumn
            Get
                Return dcN17c7
            End Get
        End Property
        Public ReadOnly Property N17c8Column() As DataColumn
            Get
                Return dcN17c8
            End Get
        End Property
        Public ReadOnly Property N17c37Column() As DataColumn
            Get
                Return dcN17c37
            End Get
        End Property
        Public ReadOnly Property N17c38Column() As DataColumn
            Get
                Return dcN17c38
            End Get
        End Property
        Public ReadOnly Property N17c22Column() As DataColumn
            Get
                Return dcN17c22
            End Get
        End Property
        Public ReadOnly Property N17c23Column() As DataColumn
            Get
                Return dcN17c23
            End Get
        End Property
        Public ReadOnly Property N17VerdeColumn() As DataColumn
            Get
                Return dcN17Verde
            End Get
        End Property
        Public ReadOnly Property N17VerdeCondColumn() As DataColumn
            Get
                Return dcN17VerdeCond
            End Get
        End Property
        Public ReadOnly Property N17ErogONLUSColumn() As DataColumn
            Get
                Return dcN17ErogONLUS
            End Get
        End Property
        Public ReadOnly Property N17ErogOVColumn() As DataColumn
            Get
                Return dcN17ErogOV
            End Get
        End Property
        Public ReadOnly Property N17c15Column() As DataColumn
            Get
                Return dcN17c15
            End Get
        End Property
        Public ReadOnly Property N17c18Column() As DataColumn
            Get
                Return dcN17c18
            End Get
        End Property
        Public ReadOnly Property N17c19Column() As DataColumn
            Get
                Return dcN17c19
            End Get
        End Property
        Public ReadOnly Property N17c20Column() As DataColumn
            Get
                Return dcN17c20
            End Get
        End Property
        Public ReadOnly Property N17c21Column() As DataColumn
            Get
                Return dcN17c21
            End Get
        End Property
        Public ReadOnly Property N25Column() As DataColumn
            Get
                Return dcN25
            End Get
        End Property
        Public ReadOnly Property N17c28Column() As DataColumn
            Get
                Return dcN17c28
            End Get
        End Property
        Public ReadOnly Property TotOneriDetrColumn() As DataColumn
            Get
                Return dcTotOneriDetr
            End Get
        End Property
        Public ReadOnly Property N17c29Column() As DataColumn
            Get
                Return dcN17c29
            End Get
        End Property
        Public ReadOnly Property N17c30Column() As DataColumn
            Get
                Return dcN17c30
            End Get
        End Property
        Public ReadOnly Property N17c31Column() As DataColumn
            Get
                Return dcN17c31
            End Get
        End Property
        Public ReadOnly Property N17c32Column() As DataColumn
            Get
                Return dcN17c32
            End Get
        End Property
        Public ReadOnly Property N17c33Column() As DataColumn
            Get
                Return dcN17c33
            End Get
        End Property
        Public ReadOnly Property N17c34Column() As DataColumn
            Get
                Return dcN17c34
            End Get
        End Property
        Public ReadOnly Property N17c35Column() As DataColumn
            Get
                Return dcN17c35
            End Get
        End Property
        Public ReadOnly Property N17c36Column() As DataColumn
            Get
                Return dcN17c36
            End Get
        End Property
        Public ReadOnly Property N17c40Column() As DataColumn
            Get
                Return dcN17c40
            End Get
        End Property
        Public ReadOnly Property N17c41Column() As DataColumn
            Get
                Return dcN17c41
            End Get
        End Property
        Public ReadOnly Property N17c42Column() As DataColumn
            Get
                Return dcN17c42
            End Get
        End Property
        ''' <summary>
        ''' The accessors for the three Sys_ columns follow the same pattern and, like the others,
        ''' return Nothing when a schema-built table lacks the column.
        ''' </summary>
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
        ''' Counts every row in Rows, including rows marked Deleted but not yet accepted. A table of
        ''' 3 rows, one of them deleted, still reports 3.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' The index is zero-based; an index outside Rows throws IndexOutOfRangeException. A
        ''' Deleted row is returned too, but reading bridator fields throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_013Row
            Get
                ' The cast holds because NewRowFromBuilder makes every row of this table a
                ' _750_013Row.
                Return CType(Rows(index), _750_013Row)
            End Get
        End Property


        Public Overrides Function Clone() As System.Data.DataTable
            ' DataTable.Clone builds the copy from the runtime type, so the result is a
            ' _750_013DataTable and the cast holds. The copy has the columns and the key
            ' constraint but no rows.
            Dim oDt As _750_013DataTable = CType(MyBase.Clone(), _750_013DataTable)
            ' The column fields are bound again by name to the columns the clone holds after
            ' MyBase.Clone. The typed accessors of the clone then return bridator own columns.
            oDt.InitVars()
            Return oDt
        End Function

#End Region

        ''' <summary>
        ''' The new row is detached and already holds bridator Sys_Identity number. ChiavePadre,
        ''' ChiaveCustom, Sys_NumArc and Sys_NumDic must be set before Add_750_013Row, or the Add is
        ''' refused.
        ''' </summary>
        Public Function New_750_013Row() As _750_013Row
            ' NewRow goes through NewRowFromBuilder, so the row it returns is already a
            ' _750_013Row and the CType never fails here.
            Return CType(NewRow(), _750_013Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once instead of marking it Deleted, so no
        ''' Deleted row is left for change tracking. A row that is not in this table makes the call
        ''' throw.
        ''' </summary>
        Public Sub Remove_750_013Row(ByVal row As _750_013Row)
            Rows.Remove(row)
        End Sub

        Public Sub Add_750_013Row(ByVal row As _750_013Row)
            ' Rows.Add checks the key constraint and the non-null columns. A row whose three key
            ' values match an existing row throws ConstraintException, and a row that already
            ' belongs to a table throws ArgumentException.
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The enumerator yields rows as Object, Deleted rows included. Reading a field of a
        ''' Deleted row throws, so loops that read fields must skip those rows first.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' DataTable calls this whenever it creates a row, both in NewRow and while loading data.
        ''' Every row of the table is therefore a _750_013Row, and the casts in Item and FindByKey
        ''' hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_013Row(builder)
        End Function
        ''' <summary>
        ''' Tells DataTable which row class to use when it builds typed row arrays, for example in
        ''' Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_013Row)
        End Function
        ''' <summary>
        ''' Values must be given in the column order of the key, ChiavePadre, ChiaveCustom,
        ''' Sys_NumArc, because Rows.Find matches them by position against the primary key set in
        ''' InitClass. With no match the result is Nothing, and matching ignores case as the key
        ''' constraint does.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_013Row
            Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_013Row)
        End Function
    End Class
#End Region

#Region " _750_013Row "
    ''' <summary>
    ''' Typed row. Each property reaches its column through the cached table and leaves conversion
    ''' to the DataRowBase helpers GetFieldString, GetFieldShort, GetFieldDec, GetFieldlong,
    ''' GetFieldInt and SetField.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_013Row
        Inherits DataRowBase

        ''' <summary>
        ''' Cached so that each property reaches bridator column through the typed accessors, without a
        ''' lookup by name.
        ''' </summary>
        Private dt750_013 As _750_013DataTable

#Region " Costruttori "
        ''' <summary>
        ''' Called through NewRowFromBuilder with a DataRowBuilder supplied by DataTable, so callers
        ''' obtain rows from New_750_013Row rather than constructing them.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Table is set when the base constructor returns, and it is the _750_013DataTable that
            ' asked for the row, so the cast succeeds. The cached reference keeps pointing at that
            ' table even after the row is removed.
            dt750_013 = CType(Table, _750_013DataTable)
        End Sub
#End Region

#Region " Metodi e properties per la lettura e l'assegnazione dei campi della riga "

        ''' <summary>
        ''' Every getter below reads the raw field as Object, which is DBNull when never set. It
        ''' passes that value and the column name to a type helper, assigns r back to the same
        ''' column, and returns the result of the helper. The read uses the default row version, so
        ''' inside BeginEdit it sees the proposed value.
        ''' </summary>
        Public Property [FLAG]() As String
            Get
                Dim r = Me.Item(dt750_013.FLAGColumn)
                Dim s As String = GetFieldString(r, dt750_013.FLAGColumn.ColumnName)
                ' Because r is written back after the helper returns, a getter also assigns to the
                ' row. On a Deleted row the read has already thrown, so this line is never reached
                ' there.
                Me.Item(dt750_013.FLAGColumn) = r
                Return s
            End Get
            Set(ByVal Value As String)
                ' Every setter below reads the current field first, so SetField receives the old
                ' raw value, the new value and the column name. The last line stores whatever r
                ' holds afterwards.
                Dim r = Me.Item(dt750_013.FLAGColumn)
                SetField(r, Value, dt750_013.FLAGColumn.ColumnName)
                ' FLAG accepts one character. A longer string left in r makes this assignment
                ' throw ArgumentException, and the field keeps its old value.
                Me.Item(dt750_013.FLAGColumn) = r
            End Set
        End Property
        ''' <summary>
        ''' DatVar is limited to 6 characters. GetFieldString receives DBNull for a row whose DatVar
        ''' was never set.
        ''' </summary>
        Public Property [DatVar]() As String
            Get
                Dim r = Me.Item(dt750_013.DatVarColumn)
                Dim s As String = GetFieldString(r, dt750_013.DatVarColumn.ColumnName)
                Me.Item(dt750_013.DatVarColumn) = r
                Return s
            End Get
            Set(ByVal Value As String)
                Dim r = Me.Item(dt750_013.DatVarColumn)
                SetField(r, Value, dt750_013.DatVarColumn.ColumnName)
                ' A value of 7 or more characters left in r is refused here by MaxLength.
                Me.Item(dt750_013.DatVarColumn) = r
            End Set
        End Property
        ''' <summary>
        ''' Same shape as DatVar with a 4-character limit: "1234" is stored, while "12345" is
        ''' refused at the write-back.
        ''' </summary>
        Public Property [OraVar]() As String
            Get
                Dim r = Me.Item(dt750_013.OraVarColumn)
                Dim s As String = GetFieldString(r, dt750_013.OraVarColumn.ColumnName)
                Me.Item(dt750_013.OraVarColumn) = r
                Return s
            End Get
            Set(ByVal Value As String)
                Dim r = Me.Item(dt750_013.OraVarColumn)
                SetField(r, Value, dt750_013.OraVarColumn.ColumnName)
                Me.Item(dt750_013.OraVarColumn) = r
            End Set
        End Property
        ''' <summary>
        ''' FlagEdit has its own one-character column at index 3, separate from FLAG at index 0, so
        ''' setting one never changes the other.
        ''' </summary>
        Public Property [FlagEdit]() As String
            Get
                Dim r = Me.Item(dt750_013.FlagEditColumn)
                Dim s As String = GetFieldString(r, dt750_013.FlagEditColumn.ColumnName)
                Me.Item(dt750_013.FlagEditColumn) = r
                Return s
            End Get
            Set(ByVal Value As String)
                Dim r = Me.Item(dt750_013.FlagEditColumn)
                SetField(r, Value, dt750_013.FlagEditColumn.ColumnName)
                Me.Item(dt750_013.FlagEditColumn) = r
            End Set
        End Property
        ''' <summary>
        ''' First key column, at index 4. On a row already in the table, the write-back is checked
        ''' against the key constraint at once. If another row has the same ChiaveCustom and
        ''' Sys_NumArc and the new ChiavePadre, ConstraintException is thrown.
        ''' </summary>
        Public Property [ChiavePadre]() As String
            Get
                Dim r = Me.Item(dt750_013.ChiavePadreColumn)
                Dim s As String = GetFieldString(r, dt750_013.ChiavePadreColumn.ColumnName)
                Me.Item(dt750_013.ChiavePadreColumn) = r
                Return s
            End Get
            Set(ByVal Value As String)
                Dim r = Me.Item(dt750_013.ChiavePadreColumn)
                SetField(r, Value, dt750_013.ChiavePadreColumn.ColumnName)
                ' A DBNull left in r fails here on a row in the table, because the primary key
                ' made this column non-null.
                Me.Item(dt750_013.ChiavePadreColumn) = r
            End Set
        End Property
        ''' <summary>
        ''' Second key column, at index 5, at most 3 characters. With rows ("A001","X01","001") and
        ''' ("A001","X02","001") present, setting ChiaveCustom of the second row to "X01" throws
        ''' ConstraintException. So does "x01", since key comparison ignores case by default.
        ''' </summary>
        Public Property [ChiaveCustom]() As String
            Get
                Dim r = Me.Item(dt750_013.ChiaveCustomColumn)
                Dim s As String = GetFieldString(r, dt750_013.ChiaveCustomColumn.ColumnName)
                Me.Item(dt750_013.ChiaveCustomColumn) = r
                Return s
            End Get
            Set(ByVal Value As String)
                Dim r = Me.Item(dt750_013.ChiaveCustomColumn)
                SetField(r, Value, dt750_013.ChiaveCustomColumn.ColumnName)
                Me.Item(dt750_013.ChiaveCustomColumn) = r
            End Set
        End Property
        ''' <summary>
        ''' GetFieldShort turns the Int16 field into a Short. A row whose Calc_K was never set hands
        ''' it DBNull.
        ''' </summary>
        Public Property [Calc_K]() As Short
            Get
                Dim r = Me.Item(dt750_013.Calc_KColumn)
                Dim s As Short = GetFieldShort(r, dt750_013.Calc_KColumn.ColumnName)
                Me.Item(dt750_013.Calc_KColumn) = r
                Return s
            End Get
            Set(ByVal Value As Short)
                ' The text of Value is searched as a substring of "0|1". For a Short only "0" and
                ' "1" can occur there, so 1 passes, while 2, 10 and -1 are not substrings and are
                ' refused.
                If Not ("0|1".Contains(Value.ToString())) Then
                    ' A refused value opens a modal message box and leaves the field unchanged. No
                    ' exception reaches the caller, so a refusal cannot be detected from the call
                    ' itself.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_K della tabella 750_013", Value.ToString()))
                    Exit Property
                End If
                Dim r = Me.Item(dt750_013.Calc_KColumn)
                SetField(r, Value, dt750_013.Calc_KColumn.ColumnName)
                Me.Item(dt750_013.Calc_KColumn) = r
            End Set
        End Property
        ''' <summary>
        ''' Part keeps decimal places: setting 0.5 stores 0.5, whereas the Long columns that follow
        ''' hold only whole numbers.
        ''' </summary>
        Public Property [Part]() As Decimal
            Get
                Dim r = Me.Item(dt750_013.PartColumn)
                Dim s As Decimal = GetFieldDec(r, dt750_013.PartColumn.ColumnName)
                Me.Item(dt750_013.PartColumn) = r
                Return s
            End Get
            Set(ByVal Value As Decimal)
                Dim r = Me.Item(dt750_013.PartColumn)
                SetField(r, Value, dt750_013.PartColumn.ColumnName)
                Me.Item(dt750_013.PartColumn) = r
            End Set
        End Property
        ''' <summary>
        ''' This ReadOnly overload reads and writes back like the plain getter and forwards
        ''' bolNegative to GetFieldDec, which decides how the flag changes the result. The same kind
        ''' of overload exists for each Long property below.
        ''' </summary>
        Public ReadOnly Property [Part](ByVal bolNegative As Boolean) As Decimal
            Get
                Dim r = Me.Item(dt750_013.PartColumn)
                Dim s As Decimal = GetFieldDec(r, dt750_013.PartColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.PartColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' From Reddito on, each numeric property reads through GetFieldlong and stores a Long into
        ''' an Int64 column, so no widening or truncation happens between property and column.
        ''' Reddito is at index 8.
        ''' </summary>
        Public Property [Reddito]() As Long
            Get
                Dim r = Me.Item(dt750_013.RedditoColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.RedditoColumn.ColumnName)
                Me.Item(dt750_013.RedditoColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.RedditoColumn)
                SetField(r, Value, dt750_013.RedditoColumn.ColumnName)
                Me.Item(dt750_013.RedditoColumn) = r
            End Set
        End Property
        ''' <summary>
        ''' Calling Reddito(True) or Reddito(False) selects this overload, while plain Reddito
        ''' selects the read-write property above, because VB tells them apart by argument count.
        ''' </summary>
        Public ReadOnly Property [Reddito](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.RedditoColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.RedditoColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.RedditoColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 9. ItemArray(9) returns the same raw value this getter hands to GetFieldlong,
        ''' DBNull included.
        ''' </summary>
        Public Property [ReddIrpef]() As Long
            Get
                Dim r = Me.Item(dt750_013.ReddIrpefColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.ReddIrpefColumn.ColumnName)
                Me.Item(dt750_013.ReddIrpefColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.ReddIrpefColumn)
                SetField(r, Value, dt750_013.ReddIrpefColumn.ColumnName)
                Me.Item(dt750_013.ReddIrpefColumn) = r
            End Set
        End Property
        Public ReadOnly Property [ReddIrpef](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.ReddIrpefColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.ReddIrpefColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.ReddIrpefColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 10. The helper receives the name read from the cached column each time, so a
        ''' column renamed at run time passes its new name and is still reached through the same
        ''' field.
        ''' </summary>
        Public Property [ReddIrpefNoImpr]() As Long
            Get
                Dim r = Me.Item(dt750_013.ReddIrpefNoImprColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.ReddIrpefNoImprColumn.ColumnName)
                Me.Item(dt750_013.ReddIrpefNoImprColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.ReddIrpefNoImprColumn)
                SetField(r, Value, dt750_013.ReddIrpefNoImprColumn.ColumnName)
                Me.Item(dt750_013.ReddIrpefNoImprColumn) = r
            End Set
        End Property
        Public ReadOnly Property [ReddIrpefNoImpr](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.ReddIrpefNoImprColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.ReddIrpefNoImprColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.ReddIrpefNoImprColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 11. RedMin = 1500 passes the old raw value and 1500 to SetField and then stores r,
        ''' and table handlers see the change on the column named RedMin.
        ''' </summary>
        Public Property [RedMin]() As Long
            Get
                Dim r = Me.Item(dt750_013.RedMinColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.RedMinColumn.ColumnName)
                Me.Item(dt750_013.RedMinColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.RedMinColumn)
                SetField(r, Value, dt750_013.RedMinColumn.ColumnName)
                Me.Item(dt750_013.RedMinColumn) = r
            End Set
        End Property
        Public ReadOnly Property [RedMin](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.RedMinColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.RedMinColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.RedMinColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 12. Inside BeginEdit both the read and the write-back work on the proposed
        ''' version, so CancelEdit still restores the value held before the edit began.
        ''' </summary>
        Public Property [RitAcc]() As Long
            Get
                Dim r = Me.Item(dt750_013.RitAccColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.RitAccColumn.ColumnName)
                Me.Item(dt750_013.RitAccColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.RitAccColumn)
                SetField(r, Value, dt750_013.RitAccColumn.ColumnName)
                Me.Item(dt750_013.RitAccColumn) = r
            End Set
        End Property
        Public ReadOnly Property [RitAcc](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.RitAccColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.RitAccColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.RitAccColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 13. On a row marked Deleted, the read that opens each accessor throws
        ''' DeletedRowInaccessibleException, so neither the helper nor the write-back runs.
        ''' </summary>
        Public Property [AltriCred]() As Long
            Get
                Dim r = Me.Item(dt750_013.AltriCredColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.AltriCredColumn.ColumnName)
                Me.Item(dt750_013.AltriCredColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.AltriCredColumn)
                SetField(r, Value, dt750_013.AltriCredColumn.ColumnName)
                Me.Item(dt750_013.AltriCredColumn) = r
            End Set
        End Property
        Public ReadOnly Property [AltriCred](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.AltriCredColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.AltriCredColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.AltriCredColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 14. The column has no Expression, so its value changes only through this setter or
        ''' another direct assignment, never as a result of setting AltriCred or RitAcc.
        ''' </summary>
        Public Property [CreImp_Tot]() As Long
            Get
                Dim r = Me.Item(dt750_013.CreImp_TotColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.CreImp_TotColumn.ColumnName)
                Me.Item(dt750_013.CreImp_TotColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.CreImp_TotColumn)
                SetField(r, Value, dt750_013.CreImp_TotColumn.ColumnName)
                Me.Item(dt750_013.CreImp_TotColumn) = r
            End Set
        End Property
        Public ReadOnly Property [CreImp_Tot](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.CreImp_TotColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.CreImp_TotColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.CreImp_TotColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 15. The column places no sign limit on values: TassSep = -200 passes -200 to
        ''' SetField and can be stored as it is.
        ''' </summary>
        Public Property [TassSep]() As Long
            Get
                Dim r = Me.Item(dt750_013.TassSepColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.TassSepColumn.ColumnName)
                Me.Item(dt750_013.TassSepColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.TassSepColumn)
                SetField(r, Value, dt750_013.TassSepColumn.ColumnName)
                Me.Item(dt750_013.TassSepColumn) = r
            End Set
        End Property
        Public ReadOnly Property [TassSep](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.TassSepColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.TassSepColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.TassSepColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 16. Because the getter writes back, ColumnChanging and ColumnChanged handlers on
        ''' the table also fire when this property is only read.
        ''' </summary>
        Public Property [TassSepAcc]() As Long
            Get
                Dim r = Me.Item(dt750_013.TassSepAccColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.TassSepAccColumn.ColumnName)
                Me.Item(dt750_013.TassSepAccColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.TassSepAccColumn)
                SetField(r, Value, dt750_013.TassSepAccColumn.ColumnName)
                Me.Item(dt750_013.TassSepAccColumn) = r
            End Set
        End Property
        Public ReadOnly Property [TassSepAcc](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.TassSepAccColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.TassSepAccColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.TassSepAccColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 17. The column can hold values up to 9,223,372,036,854,775,807, so an overflow can
        ''' only arise in the caller's own arithmetic before the setter is reached.
        ''' </summary>
        Public Property [CreImpAreeSva]() As Long
            Get
                Dim r = Me.Item(dt750_013.CreImpAreeSvaColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.CreImpAreeSvaColumn.ColumnName)
                Me.Item(dt750_013.CreImpAreeSvaColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.CreImpAreeSvaColumn)
                SetField(r, Value, dt750_013.CreImpAreeSvaColumn.ColumnName)
                Me.Item(dt750_013.CreImpAreeSvaColumn) = r
            End Set
        End Property
        Public ReadOnly Property [CreImpAreeSva](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.CreImpAreeSvaColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.CreImpAreeSvaColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.CreImpAreeSvaColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 18, first of the N16 columns. N16c1 sits at index 23, after N19c2, so the N16
        ''' columns are not contiguous by position.
        ''' </summary>
        Public Property [N16Somme]() As Long
            Get
                Dim r = Me.Item(dt750_013.N16SommeColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N16SommeColumn.ColumnName)
                Me.Item(dt750_013.N16SommeColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N16SommeColumn)
                SetField(r, Value, dt750_013.N16SommeColumn.ColumnName)
                Me.Item(dt750_013.N16SommeColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N16Somme](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N16SommeColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N16SommeColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N16SommeColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 19. A detached row from New_750_013Row can be read and set here before it is
        ''' added, since the row already holds a record.
        ''' </summary>
        Public Property [N16Contr]() As Long
            Get
                Dim r = Me.Item(dt750_013.N16ContrColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N16ContrColumn.ColumnName)
                Me.Item(dt750_013.N16ContrColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N16ContrColumn)
                SetField(r, Value, dt750_013.N16ContrColumn.ColumnName)
                Me.Item(dt750_013.N16ContrColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N16Contr](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N16ContrColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N16ContrColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N16ContrColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 20. Setting this property on a row already in the table changes its RowState from
        ''' Unchanged to Modified once the value is stored.
        ''' </summary>
        Public Property [N16Inden]() As Long
            Get
                Dim r = Me.Item(dt750_013.N16IndenColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N16IndenColumn.ColumnName)
                Me.Item(dt750_013.N16IndenColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N16IndenColumn)
                SetField(r, Value, dt750_013.N16IndenColumn.ColumnName)
                Me.Item(dt750_013.N16IndenColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N16Inden](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N16IndenColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N16IndenColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N16IndenColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 21. Like every Long property, reading a never-set field passes DBNull to
        ''' GetFieldlong, and the Long returned for it is decided by that helper.
        ''' </summary>
        Public Property [N16Enasarco]() As Long
            Get
                Dim r = Me.Item(dt750_013.N16EnasarcoColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N16EnasarcoColumn.ColumnName)
                Me.Item(dt750_013.N16EnasarcoColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N16EnasarcoColumn)
                SetField(r, Value, dt750_013.N16EnasarcoColumn.ColumnName)
                Me.Item(dt750_013.N16EnasarcoColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N16Enasarco](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N16EnasarcoColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N16EnasarcoColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N16EnasarcoColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 22. N19c2 is placed between N16Enasarco and N16c1, so code that walks ItemArray by
        ''' position must follow the layout built in InitClass, not the numbers in the names.
        ''' </summary>
        Public Property [N19c2]() As Long
            Get
                Dim r = Me.Item(dt750_013.N19c2Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N19c2Column.ColumnName)
                Me.Item(dt750_013.N19c2Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N19c2Column)
                SetField(r, Value, dt750_013.N19c2Column.ColumnName)
                Me.Item(dt750_013.N19c2Column) = r
            End Set
        End Property
        Public ReadOnly Property [N19c2](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N19c2Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N19c2Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N19c2Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 23. This is the last N16 column by name, and it comes after N19c2 by position.
        ''' </summary>
        Public Property [N16c1]() As Long
            Get
                Dim r = Me.Item(dt750_013.N16c1Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N16c1Column.ColumnName)
                Me.Item(dt750_013.N16c1Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N16c1Column)
                SetField(r, Value, dt750_013.N16c1Column.ColumnName)
                Me.Item(dt750_013.N16c1Column) = r
            End Set
        End Property
        Public ReadOnly Property [N16c1](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N16c1Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N16c1Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N16c1Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 24. The value is stored as given and never derived from the N16 or N17 columns
        ''' around it.
        ''' </summary>
        Public Property [TotOneriDeduc]() As Long
            Get
                Dim r = Me.Item(dt750_013.TotOneriDeducColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.TotOneriDeducColumn.ColumnName)
                Me.Item(dt750_013.TotOneriDeducColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.TotOneriDeducColumn)
                SetField(r, Value, dt750_013.TotOneriDeducColumn.ColumnName)
                Me.Item(dt750_013.TotOneriDeducColumn) = r
            End Set
        End Property
        Public ReadOnly Property [TotOneriDeduc](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.TotOneriDeducColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.TotOneriDeducColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.TotOneriDeducColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 25. N17c25 comes before N17c10 at index 27, so the N17 columns are not in the
        ''' order of their numeric suffixes.
        ''' </summary>
        Public Property [N17c25]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c25Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c25Column.ColumnName)
                Me.Item(dt750_013.N17c25Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c25Column)
                SetField(r, Value, dt750_013.N17c25Column.ColumnName)
                Me.Item(dt750_013.N17c25Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c25](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c25Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c25Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c25Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 26. N20c2 sits inside the run of N17 columns, between N17c25 and N17c10.
        ''' </summary>
        Public Property [N20c2]() As Long
            Get
                Dim r = Me.Item(dt750_013.N20c2Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N20c2Column.ColumnName)
                Me.Item(dt750_013.N20c2Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N20c2Column)
                SetField(r, Value, dt750_013.N20c2Column.ColumnName)
                Me.Item(dt750_013.N20c2Column) = r
            End Set
        End Property
        Public ReadOnly Property [N20c2](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N20c2Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N20c2Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N20c2Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 27. The setter passes the old raw value to SetField before storing, so whatever
        ''' SetField does with both values ends up in r and is written back.
        ''' </summary>
        Public Property [N17c10]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c10Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c10Column.ColumnName)
                Me.Item(dt750_013.N17c10Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c10Column)
                SetField(r, Value, dt750_013.N17c10Column.ColumnName)
                Me.Item(dt750_013.N17c10Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c10](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c10Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c10Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c10Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 28. The read-only overload with bolNegative reads and stores the same field as
        ''' this property, so both forms see one value.
        ''' </summary>
        Public Property [N17c11]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c11Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c11Column.ColumnName)
                Me.Item(dt750_013.N17c11Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c11Column)
                SetField(r, Value, dt750_013.N17c11Column.ColumnName)
                Me.Item(dt750_013.N17c11Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c11](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c11Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c11Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c11Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 29. During BeginEdit the value set here stays proposed until EndEdit, and reading
        ''' the property meanwhile returns that proposed value.
        ''' </summary>
        Public Property [N17c12]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c12Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c12Column.ColumnName)
                Me.Item(dt750_013.N17c12Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c12Column)
                SetField(r, Value, dt750_013.N17c12Column.ColumnName)
                Me.Item(dt750_013.N17c12Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c12](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c12Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c12Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c12Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 30. GetChanges and AcceptChanges on the table treat changes made through this
        ''' setter like any other change to the row.
        ''' </summary>
        Public Property [N17c13]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c13Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c13Column.ColumnName)
                Me.Item(dt750_013.N17c13Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c13Column)
                SetField(r, Value, dt750_013.N17c13Column.ColumnName)
                Me.Item(dt750_013.N17c13Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c13](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c13Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c13Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c13Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 31. N17c15 is not next to this column: it sits at index 64, so the suffixes 14 and
        ''' 15 are far apart by position.
        ''' </summary>
        Public Property [N17c14]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c14Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c14Column.ColumnName)
                Me.Item(dt750_013.N17c14Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c14Column)
                SetField(r, Value, dt750_013.N17c14Column.ColumnName)
                Me.Item(dt750_013.N17c14Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c14](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c14Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c14Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c14Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 32. Calling RejectChanges on a modified row restores the value this property last
        ''' saw accepted.
        ''' </summary>
        Public Property [N17c16]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c16Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c16Column.ColumnName)
                Me.Item(dt750_013.N17c16Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c16Column)
                SetField(r, Value, dt750_013.N17c16Column.ColumnName)
                Me.Item(dt750_013.N17c16Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c16](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c16Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c16Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c16Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 33. Plain N17c17 selects this read-write property, while N17c17(True) selects the
        ''' read-only overload that forwards the flag.
        ''' </summary>
        Public Property [N17c17]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c17Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c17Column.ColumnName)
                Me.Item(dt750_013.N17c17Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c17Column)
                SetField(r, Value, dt750_013.N17c17Column.ColumnName)
                Me.Item(dt750_013.N17c17Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c17](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c17Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c17Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c17Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 34. N17c24 is placed before N17c2 at 35, another place where positions do not
        ''' follow the suffix numbers.
        ''' </summary>
        Public Property [N17c24]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c24Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c24Column.ColumnName)
                Me.Item(dt750_013.N17c24Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c24Column)
                SetField(r, Value, dt750_013.N17c24Column.ColumnName)
                Me.Item(dt750_013.N17c24Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c24](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c24Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c24Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c24Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 35. Writing N17c2 = 0 stores zero, which is a value distinct from the DBNull a
        ''' never-set field holds.
        ''' </summary>
        Public Property [N17c2]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c2Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c2Column.ColumnName)
                Me.Item(dt750_013.N17c2Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c2Column)
                SetField(r, Value, dt750_013.N17c2Column.ColumnName)
                Me.Item(dt750_013.N17c2Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c2](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c2Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c2Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c2Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 36. N17c4 comes before N17c3 at 37 in the column order.
        ''' </summary>
        Public Property [N17c4]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c4Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c4Column.ColumnName)
                Me.Item(dt750_013.N17c4Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c4Column)
                SetField(r, Value, dt750_013.N17c4Column.ColumnName)
                Me.Item(dt750_013.N17c4Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c4](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c4Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c4Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c4Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 37. ItemArray(37) gives direct positional access to the same Int64 value when the
        ''' table was built by InitClass.
        ''' </summary>
        Public Property [N17c3]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c3Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c3Column.ColumnName)
                Me.Item(dt750_013.N17c3Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c3Column)
                SetField(r, Value, dt750_013.N17c3Column.ColumnName)
                Me.Item(dt750_013.N17c3Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c3](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c3Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c3Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c3Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 38, first of the four N17Mutui columns, which occupy indices 38 to 41 in sequence.
        ''' </summary>
        Public Property [N17MutuiImm]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17MutuiImmColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17MutuiImmColumn.ColumnName)
                Me.Item(dt750_013.N17MutuiImmColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17MutuiImmColumn)
                SetField(r, Value, dt750_013.N17MutuiImmColumn.ColumnName)
                Me.Item(dt750_013.N17MutuiImmColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17MutuiImm](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17MutuiImmColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17MutuiImmColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17MutuiImmColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 39. Storing a Long into this Int64 column needs no conversion, so every Long value
        ''' the setter receives can be held.
        ''' </summary>
        Public Property [N17MutuiMan]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17MutuiManColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17MutuiManColumn.ColumnName)
                Me.Item(dt750_013.N17MutuiManColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17MutuiManColumn)
                SetField(r, Value, dt750_013.N17MutuiManColumn.ColumnName)
                Me.Item(dt750_013.N17MutuiManColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17MutuiMan](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17MutuiManColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17MutuiManColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17MutuiManColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 40. Setting this column leaves N17MutuiAgrNew at 41 untouched, because each
        ''' property addresses only its own column object.
        ''' </summary>
        Public Property [N17MutuiAgr]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17MutuiAgrColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17MutuiAgrColumn.ColumnName)
                Me.Item(dt750_013.N17MutuiAgrColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17MutuiAgrColumn)
                SetField(r, Value, dt750_013.N17MutuiAgrColumn.ColumnName)
                Me.Item(dt750_013.N17MutuiAgrColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17MutuiAgr](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17MutuiAgrColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17MutuiAgrColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17MutuiAgrColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 41, last of the Mutui columns. After a Clone, a row of the cloned table reaches
        ''' this column through the fields InitVars rebound on the clone.
        ''' </summary>
        Public Property [N17MutuiAgrNew]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17MutuiAgrNewColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17MutuiAgrNewColumn.ColumnName)
                Me.Item(dt750_013.N17MutuiAgrNewColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17MutuiAgrNewColumn)
                SetField(r, Value, dt750_013.N17MutuiAgrNewColumn.ColumnName)
                Me.Item(dt750_013.N17MutuiAgrNewColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17MutuiAgrNew](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17MutuiAgrNewColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17MutuiAgrNewColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17MutuiAgrNewColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 42, first of the N17Erog columns in this part of the layout. N17ErogONLUS and
        ''' N17ErogOV appear much later, at 62 and 63.
        ''' </summary>
        Public Property [N17ErogCalamStraord]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogCalamStraordColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogCalamStraordColumn.ColumnName)
                Me.Item(dt750_013.N17ErogCalamStraordColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17ErogCalamStraordColumn)
                SetField(r, Value, dt750_013.N17ErogCalamStraordColumn.ColumnName)
                Me.Item(dt750_013.N17ErogCalamStraordColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17ErogCalamStraord](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogCalamStraordColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogCalamStraordColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17ErogCalamStraordColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 43. The getter returns the Long produced by GetFieldlong, while the raw Object,
        ''' DBNull included, is what goes back into the column.
        ''' </summary>
        Public Property [N17ErogSocc]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogSoccColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogSoccColumn.ColumnName)
                Me.Item(dt750_013.N17ErogSoccColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17ErogSoccColumn)
                SetField(r, Value, dt750_013.N17ErogSoccColumn.ColumnName)
                Me.Item(dt750_013.N17ErogSoccColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17ErogSocc](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogSoccColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogSoccColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17ErogSoccColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 44. A ColumnChanged handler can tell this column apart from its neighbours by the
        ''' ColumnName the table reports, which is N17ErogVenezia.
        ''' </summary>
        Public Property [N17ErogVenezia]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogVeneziaColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogVeneziaColumn.ColumnName)
                Me.Item(dt750_013.N17ErogVeneziaColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17ErogVeneziaColumn)
                SetField(r, Value, dt750_013.N17ErogVeneziaColumn.ColumnName)
                Me.Item(dt750_013.N17ErogVeneziaColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17ErogVenezia](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogVeneziaColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogVeneziaColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17ErogVeneziaColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 45. N17Spese lies between N17ErogVenezia and N17ErogStudio and follows the same
        ''' Long pattern as every other column in the run.
        ''' </summary>
        Public Property [N17Spese]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17SpeseColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17SpeseColumn.ColumnName)
                Me.Item(dt750_013.N17SpeseColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17SpeseColumn)
                SetField(r, Value, dt750_013.N17SpeseColumn.ColumnName)
                Me.Item(dt750_013.N17SpeseColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17Spese](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17SpeseColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17SpeseColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17SpeseColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 46. Reading this property on a row removed with Remove_750_013Row still works,
        ''' since Remove detaches the row rather than marking it Deleted.
        ''' </summary>
        Public Property [N17ErogStudio]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogStudioColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogStudioColumn.ColumnName)
                Me.Item(dt750_013.N17ErogStudioColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17ErogStudioColumn)
                SetField(r, Value, dt750_013.N17ErogStudioColumn.ColumnName)
                Me.Item(dt750_013.N17ErogStudioColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17ErogStudio](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogStudioColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogStudioColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17ErogStudioColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 47. The name passed to the helpers is N17ErogSpett, exactly as given to the column
        ''' in InitClass.
        ''' </summary>
        Public Property [N17ErogSpett]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogSpettColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogSpettColumn.ColumnName)
                Me.Item(dt750_013.N17ErogSpettColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17ErogSpettColumn)
                SetField(r, Value, dt750_013.N17ErogSpettColumn.ColumnName)
                Me.Item(dt750_013.N17ErogSpettColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17ErogSpett](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogSpettColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogSpettColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17ErogSpettColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 48. When a schema-built table lacks this column, the cached field is Nothing and
        ''' both accessors throw NullReferenceException on their first line.
        ''' </summary>
        Public Property [N17ErogMusic]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogMusicColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogMusicColumn.ColumnName)
                Me.Item(dt750_013.N17ErogMusicColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17ErogMusicColumn)
                SetField(r, Value, dt750_013.N17ErogMusicColumn.ColumnName)
                Me.Item(dt750_013.N17ErogMusicColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17ErogMusic](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogMusicColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogMusicColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17ErogMusicColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 49. This is a separate column from N17ErogCalamStraord at 42, and writing one
        ''' never changes the other.
        ''' </summary>
        Public Property [N17ErogCalam]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogCalamColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogCalamColumn.ColumnName)
                Me.Item(dt750_013.N17ErogCalamColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17ErogCalamColumn)
                SetField(r, Value, dt750_013.N17ErogCalamColumn.ColumnName)
                Me.Item(dt750_013.N17ErogCalamColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17ErogCalam](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogCalamColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogCalamColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17ErogCalamColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 50. The column has no Expression, so the value stored is the value read back,
        ''' within the range of Int64.
        ''' </summary>
        Public Property [N17AltriOneri]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17AltriOneriColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17AltriOneriColumn.ColumnName)
                Me.Item(dt750_013.N17AltriOneriColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17AltriOneriColumn)
                SetField(r, Value, dt750_013.N17AltriOneriColumn.ColumnName)
                Me.Item(dt750_013.N17AltriOneriColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17AltriOneri](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17AltriOneriColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17AltriOneriColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17AltriOneriColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 51. Placed after N17AltriOneri and before N17c5, so the N17c columns resume here
        ''' out of numeric order.
        ''' </summary>
        Public Property [N17c26]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c26Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c26Column.ColumnName)
                Me.Item(dt750_013.N17c26Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c26Column)
                SetField(r, Value, dt750_013.N17c26Column.ColumnName)
                Me.Item(dt750_013.N17c26Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c26](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c26Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c26Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c26Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 52. N17c5 through N17c8 occupy indices 52 to 55 in order.
        ''' </summary>
        Public Property [N17c5]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c5Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c5Column.ColumnName)
                Me.Item(dt750_013.N17c5Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c5Column)
                SetField(r, Value, dt750_013.N17c5Column.ColumnName)
                Me.Item(dt750_013.N17c5Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c5](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c5Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c5Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c5Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 53. A setter call on a detached row changes only that row. The key constraint and
        ''' the non-null rules are checked later, when the row is added.
        ''' </summary>
        Public Property [N17c6]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c6Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c6Column.ColumnName)
                Me.Item(dt750_013.N17c6Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c6Column)
                SetField(r, Value, dt750_013.N17c6Column.ColumnName)
                Me.Item(dt750_013.N17c6Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c6](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c6Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c6Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c6Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 54. The read-only overload forwards bolNegative unchanged and does not alter the
        ''' stored value, because it writes back the raw r it read.
        ''' </summary>
        Public Property [N17c7]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c7Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c7Column.ColumnName)
                Me.Item(dt750_013.N17c7Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c7Column)
                SetField(r, Value, dt750_013.N17c7Column.ColumnName)
                Me.Item(dt750_013.N17c7Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c7](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c7Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c7Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c7Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 55, last of the N17c5 to N17c8 run.
        ''' </summary>
        Public Property [N17c8]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c8Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c8Column.ColumnName)
                Me.Item(dt750_013.N17c8Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c8Column)
                SetField(r, Value, dt750_013.N17c8Column.ColumnName)
                Me.Item(dt750_013.N17c8Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c8](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c8Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c8Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c8Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 56. N17c37 and N17c38 are placed here, ahead of N17c22 and N17c23, so the suffix
        ''' numbers jump from 8 to 37.
        ''' </summary>
        Public Property [N17c37]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c37Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c37Column.ColumnName)
                Me.Item(dt750_013.N17c37Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c37Column)
                SetField(r, Value, dt750_013.N17c37Column.ColumnName)
                Me.Item(dt750_013.N17c37Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c37](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c37Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c37Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c37Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 57. This column is written only through this setter or by direct assignment, never
        ''' by InitClass, which gives it no default.
        ''' </summary>
        Public Property [N17c38]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c38Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c38Column.ColumnName)
                Me.Item(dt750_013.N17c38Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c38Column)
                SetField(r, Value, dt750_013.N17c38Column.ColumnName)
                Me.Item(dt750_013.N17c38Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c38](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c38Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c38Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c38Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 58. The suffix numbering drops back to 22 here, after 37 and 38.
        ''' </summary>
        Public Property [N17c22]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c22Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c22Column.ColumnName)
                Me.Item(dt750_013.N17c22Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c22Column)
                SetField(r, Value, dt750_013.N17c22Column.ColumnName)
                Me.Item(dt750_013.N17c22Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c22](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c22Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c22Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c22Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 59. Values are whole numbers: assigning 12.7 to this Long property from Decimal
        ''' code first needs an explicit conversion, and VB rounds 12.7 to 13 when it converts.
        ''' </summary>
        Public Property [N17c23]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c23Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c23Column.ColumnName)
                Me.Item(dt750_013.N17c23Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c23Column)
                SetField(r, Value, dt750_013.N17c23Column.ColumnName)
                Me.Item(dt750_013.N17c23Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c23](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c23Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c23Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c23Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 60. N17Verde and N17VerdeCond at 61 are distinct columns with distinct fields.
        ''' </summary>
        Public Property [N17Verde]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17VerdeColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17VerdeColumn.ColumnName)
                Me.Item(dt750_013.N17VerdeColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17VerdeColumn)
                SetField(r, Value, dt750_013.N17VerdeColumn.ColumnName)
                Me.Item(dt750_013.N17VerdeColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17Verde](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17VerdeColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17VerdeColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17VerdeColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 61. Setting this property raises ColumnChanging on the table before the value is
        ''' stored, so a handler can still inspect the proposed value.
        ''' </summary>
        Public Property [N17VerdeCond]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17VerdeCondColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17VerdeCondColumn.ColumnName)
                Me.Item(dt750_013.N17VerdeCondColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17VerdeCondColumn)
                SetField(r, Value, dt750_013.N17VerdeCondColumn.ColumnName)
                Me.Item(dt750_013.N17VerdeCondColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17VerdeCond](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17VerdeCondColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17VerdeCondColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17VerdeCondColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 62. The N17Erog names resume here after the N17c columns, away from the run at 42
        ''' to 49.
        ''' </summary>
        Public Property [N17ErogONLUS]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogONLUSColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogONLUSColumn.ColumnName)
                Me.Item(dt750_013.N17ErogONLUSColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17ErogONLUSColumn)
                SetField(r, Value, dt750_013.N17ErogONLUSColumn.ColumnName)
                Me.Item(dt750_013.N17ErogONLUSColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17ErogONLUS](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogONLUSColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogONLUSColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17ErogONLUSColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 63. Same Long pattern. The column is reached through N17ErogOVColumn, never by a
        ''' lookup of its name.
        ''' </summary>
        Public Property [N17ErogOV]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogOVColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogOVColumn.ColumnName)
                Me.Item(dt750_013.N17ErogOVColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17ErogOVColumn)
                SetField(r, Value, dt750_013.N17ErogOVColumn.ColumnName)
                Me.Item(dt750_013.N17ErogOVColumn) = r
            End Set
        End Property
        Public ReadOnly Property [N17ErogOV](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17ErogOVColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.N17ErogOVColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.N17ErogOVColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 64. N17c15 follows N17ErogOV, far from N17c14 at 31.
        ''' </summary>
        Public Property [N17c15]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c15Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c15Column.ColumnName)
                Me.Item(dt750_013.N17c15Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c15Column)
                SetField(r, Value, dt750_013.N17c15Column.ColumnName)
                Me.Item(dt750_013.N17c15Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c15](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c15Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c15Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c15Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 65. N17c18 through N17c21 occupy indices 65 to 68 in order.
        ''' </summary>
        Public Property [N17c18]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c18Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c18Column.ColumnName)
                Me.Item(dt750_013.N17c18Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c18Column)
                SetField(r, Value, dt750_013.N17c18Column.ColumnName)
                Me.Item(dt750_013.N17c18Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c18](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c18Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c18Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c18Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 66. A default of zero is not applied: a row whose N17c19 was never set passes
        ''' DBNull to GetFieldlong.
        ''' </summary>
        Public Property [N17c19]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c19Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c19Column.ColumnName)
                Me.Item(dt750_013.N17c19Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c19Column)
                SetField(r, Value, dt750_013.N17c19Column.ColumnName)
                Me.Item(dt750_013.N17c19Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c19](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c19Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c19Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c19Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 67. The write-back in the getter stores the same raw value it read unless
        ''' GetFieldlong changed r.
        ''' </summary>
        Public Property [N17c20]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c20Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c20Column.ColumnName)
                Me.Item(dt750_013.N17c20Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c20Column)
                SetField(r, Value, dt750_013.N17c20Column.ColumnName)
                Me.Item(dt750_013.N17c20Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c20](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c20Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c20Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c20Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 68, last of the N17c18 to N17c21 run.
        ''' </summary>
        Public Property [N17c21]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c21Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c21Column.ColumnName)
                Me.Item(dt750_013.N17c21Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c21Column)
                SetField(r, Value, dt750_013.N17c21Column.ColumnName)
                Me.Item(dt750_013.N17c21Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c21](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c21Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c21Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c21Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 69. N25 is the only name of its kind in the table and sits between N17c21 and
        ''' N17c28.
        ''' </summary>
        Public Property [N25]() As Long
            Get
                Dim r = Me.Item(dt750_013.N25Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N25Column.ColumnName)
                Me.Item(dt750_013.N25Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N25Column)
                SetField(r, Value, dt750_013.N25Column.ColumnName)
                Me.Item(dt750_013.N25Column) = r
            End Set
        End Property
        Public ReadOnly Property [N25](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N25Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N25Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N25Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 70. N17c28 precedes TotOneriDetr, after which the suffixes continue from 29.
        ''' </summary>
        Public Property [N17c28]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c28Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c28Column.ColumnName)
                Me.Item(dt750_013.N17c28Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c28Column)
                SetField(r, Value, dt750_013.N17c28Column.ColumnName)
                Me.Item(dt750_013.N17c28Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c28](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c28Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c28Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c28Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 71. Stored directly like TotOneriDeduc, with no Expression tying it to the N17
        ''' columns.
        ''' </summary>
        Public Property [TotOneriDetr]() As Long
            Get
                Dim r = Me.Item(dt750_013.TotOneriDetrColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.TotOneriDetrColumn.ColumnName)
                Me.Item(dt750_013.TotOneriDetrColumn) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.TotOneriDetrColumn)
                SetField(r, Value, dt750_013.TotOneriDetrColumn.ColumnName)
                Me.Item(dt750_013.TotOneriDetrColumn) = r
            End Set
        End Property
        Public ReadOnly Property [TotOneriDetr](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.TotOneriDetrColumn)
                Dim s As Long = GetFieldlong(r, dt750_013.TotOneriDetrColumn.ColumnName, bolNegative)
                Me.Item(dt750_013.TotOneriDetrColumn) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 72. From here the suffixes run 29 to 36 in order, at indices 72 to 79.
        ''' </summary>
        Public Property [N17c29]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c29Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c29Column.ColumnName)
                Me.Item(dt750_013.N17c29Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c29Column)
                SetField(r, Value, dt750_013.N17c29Column.ColumnName)
                Me.Item(dt750_013.N17c29Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c29](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c29Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c29Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c29Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 73. Plain N17c30 reads and writes, while N17c30(True) only reads and passes the
        ''' flag to GetFieldlong.
        ''' </summary>
        Public Property [N17c30]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c30Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c30Column.ColumnName)
                Me.Item(dt750_013.N17c30Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c30Column)
                SetField(r, Value, dt750_013.N17c30Column.ColumnName)
                Me.Item(dt750_013.N17c30Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c30](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c30Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c30Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c30Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 74. Setting this on a row in the table while constraints are enforced raises no
        ''' key check, because only ChiavePadre, ChiaveCustom and Sys_NumArc are in the key.
        ''' </summary>
        Public Property [N17c31]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c31Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c31Column.ColumnName)
                Me.Item(dt750_013.N17c31Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c31Column)
                SetField(r, Value, dt750_013.N17c31Column.ColumnName)
                Me.Item(dt750_013.N17c31Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c31](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c31Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c31Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c31Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 75. Values of any sign within Int64 are accepted by the column itself.
        ''' </summary>
        Public Property [N17c32]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c32Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c32Column.ColumnName)
                Me.Item(dt750_013.N17c32Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c32Column)
                SetField(r, Value, dt750_013.N17c32Column.ColumnName)
                Me.Item(dt750_013.N17c32Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c32](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c32Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c32Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c32Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 76. As with every property here, a handler on ColumnChanged fires even for a plain
        ''' read, because of the write-back.
        ''' </summary>
        Public Property [N17c33]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c33Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c33Column.ColumnName)
                Me.Item(dt750_013.N17c33Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c33Column)
                SetField(r, Value, dt750_013.N17c33Column.ColumnName)
                Me.Item(dt750_013.N17c33Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c33](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c33Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c33Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c33Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 77. Reading the property on a detached row returns whatever GetFieldlong makes of
        ''' the DBNull held since NewRow.
        ''' </summary>
        Public Property [N17c34]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c34Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c34Column.ColumnName)
                Me.Item(dt750_013.N17c34Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c34Column)
                SetField(r, Value, dt750_013.N17c34Column.ColumnName)
                Me.Item(dt750_013.N17c34Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c34](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c34Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c34Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c34Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 78. This column is reached only through its cached field, which InitVars rebinds
        ''' after Clone or deserialization.
        ''' </summary>
        Public Property [N17c35]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c35Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c35Column.ColumnName)
                Me.Item(dt750_013.N17c35Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c35Column)
                SetField(r, Value, dt750_013.N17c35Column.ColumnName)
                Me.Item(dt750_013.N17c35Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c35](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c35Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c35Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c35Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 79, last of the 29 to 36 run.
        ''' </summary>
        Public Property [N17c36]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c36Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c36Column.ColumnName)
                Me.Item(dt750_013.N17c36Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c36Column)
                SetField(r, Value, dt750_013.N17c36Column.ColumnName)
                Me.Item(dt750_013.N17c36Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c36](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c36Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c36Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c36Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 80. Suffix 39 does not appear: N17c40 directly follows N17c36 in both the fields
        ''' and the columns.
        ''' </summary>
        Public Property [N17c40]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c40Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c40Column.ColumnName)
                Me.Item(dt750_013.N17c40Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c40Column)
                SetField(r, Value, dt750_013.N17c40Column.ColumnName)
                Me.Item(dt750_013.N17c40Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c40](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c40Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c40Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c40Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 81. Same pattern as its neighbours, with the column name N17c41 passed to the
        ''' helpers.
        ''' </summary>
        Public Property [N17c41]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c41Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c41Column.ColumnName)
                Me.Item(dt750_013.N17c41Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c41Column)
                SetField(r, Value, dt750_013.N17c41Column.ColumnName)
                Me.Item(dt750_013.N17c41Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c41](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c41Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c41Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c41Column) = r
                Return s
            End Get
        End Property
        ''' <summary>
        ''' Index 82, the last Int64 column. After it come only the three Sys_ columns.
        ''' </summary>
        Public Property [N17c42]() As Long
            Get
                Dim r = Me.Item(dt750_013.N17c42Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c42Column.ColumnName)
                Me.Item(dt750_013.N17c42Column) = r
                Return s
            End Get
            Set(ByVal Value As Long)
                Dim r = Me.Item(dt750_013.N17c42Column)
                SetField(r, Value, dt750_013.N17c42Column.ColumnName)
                Me.Item(dt750_013.N17c42Column) = r
            End Set
        End Property
        Public ReadOnly Property [N17c42](ByVal bolNegative As Boolean) As Long
            Get
                Dim r = Me.Item(dt750_013.N17c42Column)
                Dim s As Long = GetFieldlong(r, dt750_013.N17c42Column.ColumnName, bolNegative)
                Me.Item(dt750_013.N17c42Column) = r
                Return s
            End Get
        End Property

        ''' <summary>
        ''' Third key column, at index 83, at most 3 characters. Setting it on a row already in the
        ''' table is checked against the key constraint at once, as with ChiavePadre and
        ''' ChiaveCustom.
        ''' </summary>
        Public Property [Sys_NumArc]() As String
            Get
                Dim r = Me.Item(dt750_013.Sys_NumArcColumn)
                Dim s As String = GetFieldString(r, dt750_013.Sys_NumArcColumn.ColumnName)
                Me.Item(dt750_013.Sys_NumArcColumn) = r
                Return s
            End Get
            Set(ByVal Value As String)
                Dim r = Me.Item(dt750_013.Sys_NumArcColumn)
                SetField(r, Value, dt750_013.Sys_NumArcColumn.ColumnName)
                Me.Item(dt750_013.Sys_NumArcColumn) = r
            End Set
        End Property

        ''' <summary>
        ''' Index 84, filled by auto-numbering when the row is created, so the getter hands
        ''' GetFieldInt a number rather than DBNull even before the row is added. The setter can
        ''' overwrite that number, and no constraint stops two rows from sharing one.
        ''' </summary>
        Public Property [Sys_Identity]() As Integer
            Get
                Dim r = Me.Item(dt750_013.Sys_IdentityColumn)
                Dim s As Integer = GetFieldInt(r, dt750_013.Sys_IdentityColumn.ColumnName)
                Me.Item(dt750_013.Sys_IdentityColumn) = r
                Return s
            End Get
            Set(ByVal Value As Integer)
                Dim r = Me.Item(dt750_013.Sys_IdentityColumn)
                SetField(r, Value, dt750_013.Sys_IdentityColumn.ColumnName)
                Me.Item(dt750_013.Sys_IdentityColumn) = r
            End Set
        End Property

        ''' <summary>
        ''' Index 85. Until this setter runs on a new row, the field holds DBNull, which the getter
        ''' passes to GetFieldInt. A value must be set before Add_750_013Row, because the column
        ''' rejects DBNull when the row joins the table.
        ''' </summary>
        Public Property [Sys_NumDic]() As Integer
            Get
                Dim r = Me.Item(dt750_013.Sys_NumDicColumn)
                Dim s As Integer = GetFieldInt(r, dt750_013.Sys_NumDicColumn.ColumnName)
                Me.Item(dt750_013.Sys_NumDicColumn) = r
                Return s
            End Get
            Set(ByVal Value As Integer)
                Dim r = Me.Item(dt750_013.Sys_NumDicColumn)
                SetField(r, Value, dt750_013.Sys_NumDicColumn.ColumnName)
                Me.Item(dt750_013.Sys_NumDicColumn) = r
            End Set
        End Property


#End Region

    End Class
#End Region

End Class
