' Keeps one typed in-memory table named "750_062" inside a typed DataSet. A nested table class
' defines that table's columns and key, and a nested row class exposes each column as a typed
' property. The dataset either builds the table from code or, when deserialized, rebuilds it from
' a stored XML schema and merges that schema in. Either way the table's cached column fields must
' point at its real columns. InitClass does this while creating the columns, and InitVars does it
' by name lookup after a schema merge or a clone. Rows cache their owning table and send every
' read and write through the base row helpers, passing the column's item and the column's name.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<global.System.Serializable(),
 global.System.Diagnostics.DebuggerStepThrough()>
Public Class ds750_062
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' The dataset's handle on its only table, set by InitClass or InitVars. It stays Nothing when
    ''' a deserialized schema has no table named "750_062", and then the _750_062 property also
    ''' returns Nothing.
    ''' </summary>
    Private dt750_062 As _750_062DataTable

    ''' <summary>
    ''' Creates an empty dataset whose table already has all columns, the auto-increment identity
    ''' and the three-column unique key, with constraints enforced.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Builds the table and bridator columns from code, whereas the serialization constructor
        ' builds them from a schema string.
        Call InitClass()
    End Sub


    ''' <summary>
    ''' Deserialization constructor. With a schema string it rebuilds the typed table from that
    ''' schema and rebinds the fields. With a stored Nothing it falls back to InitClass, exactly as
    ''' the public constructor does.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        ' SerializationInfo.GetValue throws when there is no "XmlSchema" entry at all. Only an
        ' entry that holds Nothing leads to the Else branch.
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ' The schema is parsed into a scratch DataSet first, so that its table can be swapped
            ' for the typed table class before anything is merged into this instance.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_062")) Is Nothing) Then
                ' The typed table is added empty, with only the schema table's name. Because it is
                ' already present, the Merge below matches it by name and fills in its columns and
                ' constraints, instead of adding a plain DataTable copy.
                Me.Tables.Add(New _750_062DataTable(ds.Tables("750_062")))
            End If
            ' The name and the constraint setting come from the stored schema, so a deserialized
            ' dataset follows the schema rather than the True that InitClass would set.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add copies the schema's columns and constraints into the empty
            ' typed table. The scratch DataSet holds no rows, so only schema is merged here.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must run after Merge, because only then do the columns exist to be found by
            ' name. Called any earlier, every column field would be left as Nothing.
            Call InitVars()
        Else
            Call InitClass()
        End If
        ' Loads the serialized rows last, once the table and bridator columns exist to receive
        ' them.
        Call GetSerializationData(info, context)
    End Sub


    ''' <summary>
    ''' Re-reads the table from Tables by name and, if it is there, has the table rebind its own
    ''' column fields. It is needed after a schema merge and after Clone, when the objects the
    ''' fields point at are not the ones now in the dataset.
    ''' </summary>
    Friend Sub InitVars()
        dt750_062 = CType(Tables("750_062"), _750_062DataTable)
        If Not (dt750_062 Is Nothing) Then
            dt750_062.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' EnforceConstraints is True, so the unique key and the AllowDBNull rules are checked as rows
    ''' are added or changed.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_062"
        Me.EnforceConstraints = True
        dt750_062 = New _750_062DataTable()
        Me.Tables.Add(dt750_062)
    End Sub

    ''' <summary>
    ''' Returning False here and for Relations keeps the Tables and Relations collections from being
    ''' written out as properties. Both constructors rebuild the table themselves, from code or from
    ''' the stored schema.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Scans the tables and returns the first one whose runtime type is exactly objtype, or
    ''' Nothing. For example, GetType(_750_062DataTable) returns the table, but
    ''' GetType(DataTableBase) returns Nothing, because a base type is never equal to the derived
    ''' runtime type.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim tb As DataTable
        For Each tb In Tables
            If tb.GetType.Equals(objtype) Then
                ' Option Strict Off lets this DataTable be returned as the declared base table
                ' type, and the conversion is checked at run time.
                Return tb
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_062() As _750_062DataTable
        Get
            Return dt750_062
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema into a new instance. InitVars then points the clone's table
    ''' field and column fields at the clone's own objects, so its typed accessors don't keep
    ''' references that are no longer in use.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_062 = CType(MyBase.Clone, ds750_062)
        cln.InitVars()
        Return cln
    End Function

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <global.System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_062DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements global.System.Collections.IEnumerable

        ''' <summary>
        ''' Column fields come from one of two places. InitClass sets them while it creates each
        ''' column, and InitVars sets them by name on tables built from a schema or by Clone. The
        ''' row class reaches every one of them through the public ...Column properties below.
        ''' </summary>
        Private dcFLAG As DataColumn

        Private dcDatVar As DataColumn

        Private dcOraVar As DataColumn

        Private dcFlagEdit As DataColumn

        Private dcChiavePadre As DataColumn

        Private dcChiaveCustom As DataColumn

        Private dcCalc_M As DataColumn

        Private dcTotReddInd As DataColumn

        Private dcTotRitAcc As DataColumn

        Private dcNumMSezI As DataColumn

        Private dcTotSomPerc As DataColumn

        Private dcNumMSezII As DataColumn

        Private dcTotRedd As DataColumn

        Private dcNumMSezIII As DataColumn

        Private dcTotReddito As DataColumn

        Private dcTotImpEst As DataColumn

        Private dcNumMSezIV As DataColumn

        Private dcM17 As DataColumn

        Private dcNumMSezV As DataColumn

        Private dcM18c1 As DataColumn

        Private dcM18c2 As DataColumn

        Private dcNumMSezVII As DataColumn

        Private dcTotImpDaVer As DataColumn

        Private dcRataI_2 As DataColumn

        Private dcRataII_2 As DataColumn

        Private dcRataIII_2 As DataColumn

        Private dcRataI_2_2 As DataColumn

        Private dcRataII_2_2 As DataColumn

        Private dcRataIII_2_2 As DataColumn

        Private dcAnnota1 As DataColumn

        Private dcAnnota2 As DataColumn

        Private dcAnnota3 As DataColumn

        Private dcAnnota4 As DataColumn

        Private dcAnnota5 As DataColumn

        Private dcAnnota6 As DataColumn

        Private dcTotImpSostdaVers As DataColumn

        Private dcNumMSezIVB As DataColumn

        Private dcSys_NumArc As DataColumn

        Private dcSys_Identity As DataColumn

        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Builds the columns and the key with InitClass, then sets the base-class settings. The
        ''' constructor below assigns the same values, so both ways of building the table carry
        ''' identical settings.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_062")
            Call InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Takes only the name from the given table and creates no columns. The deserialization
        ''' path relies on this, because Merge supplies the columns afterwards and InitVars then
        ''' binds them.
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
        ''' Looks up each column by its exact name. DataColumnCollection returns Nothing for a name
        ''' it lacks, so a schema missing a column leaves that field as Nothing, and the matching
        ''' row property fails only when it is used.
        ''' </summary>
        Friend Sub InitVars()
            dcFLAG = Columns("FLAG")
            dcDatVar = Columns("DatVar")
            dcOraVar = Columns("OraVar")
            dcFlagEdit = Columns("FlagEdit")
            dcChiavePadre = Columns("ChiavePadre")
            dcChiaveCustom = Columns("ChiaveCustom")
            dcCalc_M = Columns("Calc_M")
            dcTotReddInd = Columns("TotReddInd")
            dcTotRitAcc = Columns("TotRitAcc")
            dcNumMSezI = Columns("NumMSezI")
            dcTotSomPerc = Columns("TotSomPerc")
            dcNumMSezII = Columns("NumMSezII")
            dcTotRedd = Columns("TotRedd")
            dcNumMSezIII = Columns("NumMSezIII")
            dcTotReddito = Columns("TotReddito")
            dcTotImpEst = Columns("TotImpEst")
            dcNumMSezIV = Columns("NumMSezIV")
            dcM17 = Columns("M17")
            dcNumMSezV = Columns("NumMSezV")
            dcM18c1 = Columns("M18c1")
            dcM18c2 = Columns("M18c2")
            dcNumMSezVII = Columns("NumMSezVII")
            dcTotImpDaVer = Columns("TotImpDaVer")
            dcRataI_2 = Columns("RataI_2")
            dcRataII_2 = Columns("RataII_2")
            dcRataIII_2 = Columns("RataIII_2")
            dcRataI_2_2 = Columns("RataI_2_2")
            dcRataII_2_2 = Columns("RataII_2_2")
            dcRataIII_2_2 = Columns("RataIII_2_2")
            dcAnnota1 = Columns("Annota1")
            dcAnnota2 = Columns("Annota2")
            dcAnnota3 = Columns("Annota3")
            dcAnnota4 = Columns("Annota4")
            dcAnnota5 = Columns("Annota5")
            dcAnnota6 = Columns("Annota6")
            dcTotImpSostdaVers = Columns("TotImpSostdaVers")
            dcNumMSezIVB = Columns("NumMSezIVB")
            dcSys_NumArc = Columns("Sys_NumArc")
            dcSys_Identity = Columns("Sys_Identity")
            dcSys_NumDic = Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' The columns are created in a fixed order, which sets their ordinals. Row accessors go
        ''' through the column objects, so the order matters only to code that reads columns by
        ''' position.
        ''' </summary>
        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Whenever MaxLength is set, ADO.NET rejects a longer string with an ArgumentException
            ' on assignment. For example, a 7-character DatVar fails, while the 6-character limit
            ' fits exactly.
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Columns.Add(dcFlagEdit)
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" extended property is metadata for other code to read, and ADO.NET itself
            ' ignores it. Only ChiavePadre and ChiaveCustom carry it, while the unique key at the
            ' end of InitClass also includes Sys_NumArc.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)
            ' This Int16 column is stored as any short, but the Calc_M row setter only lets the
            ' values 0 and 1 through.
            dcCalc_M = New DataColumn("Calc_M", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalc_M)
            ' Amount and total columns of this kind are Int64. Each one has a matching row
            ' property with a Boolean overload.
            dcTotReddInd = New DataColumn("TotReddInd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTotReddInd)
            dcTotRitAcc = New DataColumn("TotRitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTotRitAcc)
            dcNumMSezI = New DataColumn("NumMSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezI)
            dcTotSomPerc = New DataColumn("TotSomPerc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTotSomPerc)
            dcNumMSezII = New DataColumn("NumMSezII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezII)
            dcTotRedd = New DataColumn("TotRedd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTotRedd)
            dcNumMSezIII = New DataColumn("NumMSezIII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezIII)
            dcTotReddito = New DataColumn("TotReddito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTotReddito)
            dcTotImpEst = New DataColumn("TotImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTotImpEst)
            dcNumMSezIV = New DataColumn("NumMSezIV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezIV)
            dcM17 = New DataColumn("M17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcM17)
            dcNumMSezV = New DataColumn("NumMSezV", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezV)
            dcM18c1 = New DataColumn("M18c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcM18c1)
            dcM18c2 = New DataColumn("M18c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcM18c2)
            dcNumMSezVII = New DataColumn("NumMSezVII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezVII)
            dcTotImpDaVer = New DataColumn("TotImpDaVer", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTotImpDaVer)
            ' The six Rata columns are Decimal and are read through GetFieldDec rather than
            ' GetFieldlong.
            dcRataI_2 = New DataColumn("RataI_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcRataI_2)
            dcRataII_2 = New DataColumn("RataII_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcRataII_2)
            dcRataIII_2 = New DataColumn("RataIII_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcRataIII_2)
            dcRataI_2_2 = New DataColumn("RataI_2_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcRataI_2_2)
            dcRataII_2_2 = New DataColumn("RataII_2_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcRataII_2_2)
            dcRataIII_2_2 = New DataColumn("RataIII_2_2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcRataIII_2_2)
            dcAnnota1 = New DataColumn("Annota1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Each of the six Annota columns accepts at most 60 characters.
            dcAnnota1.MaxLength = 60
            Columns.Add(dcAnnota1)
            dcAnnota2 = New DataColumn("Annota2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnota2.MaxLength = 60
            Columns.Add(dcAnnota2)
            dcAnnota3 = New DataColumn("Annota3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnota3.MaxLength = 60
            Columns.Add(dcAnnota3)
            dcAnnota4 = New DataColumn("Annota4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnota4.MaxLength = 60
            Columns.Add(dcAnnota4)
            dcAnnota5 = New DataColumn("Annota5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnota5.MaxLength = 60
            Columns.Add(dcAnnota5)
            dcAnnota6 = New DataColumn("Annota6", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnota6.MaxLength = 60
            Columns.Add(dcAnnota6)
            dcTotImpSostdaVers = New DataColumn("TotImpSostdaVers", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcTotImpSostdaVers)
            dcNumMSezIVB = New DataColumn("NumMSezIVB", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcNumMSezIVB)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)
            ' Values are generated when a row is created by NewRow, starting at 1 and rising by 1.
            ' If three rows are created and the second is discarded, the added rows hold 1 and 3,
            ' so gaps are normal.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' This column has no default and does not allow DBNull. A new row needs Sys_NumDic set
            ' before Add_750_062Row, or adding it raises a NoNullAllowedException.
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)
            ' The True flag makes this constraint the table's primary key, which FindByKey depends
            ' on, and the key columns then refuse DBNull. For example, adding a second row with
            ' the same ChiavePadre, ChiaveCustom and Sys_NumArc as an existing row raises a
            ' ConstraintException.
            Constraints.Add(New UniqueConstraint("Uqc750_062", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
        End Sub

        ''' <summary>
        ''' This getter and the ones that follow return the cached column fields. On a table built
        ''' from a schema they are Nothing until InitVars has run.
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

        Public ReadOnly Property Calc_MColumn() As DataColumn
            Get
                Return dcCalc_M
            End Get
        End Property

        Public ReadOnly Property TotReddIndColumn() As DataColumn
            Get
                Return dcTotReddInd
            End Get
        End Property

        Public ReadOnly Property TotRitAccColumn() As DataColumn
            Get
                Return dcTotRitAcc
            End Get
        End Property

        Public ReadOnly Property NumMSezIColumn() As DataColumn
            Get
                Return dcNumMSezI
            End Get
        End Property

        Public ReadOnly Property TotSomPercColumn() As DataColumn
            Get
                Return dcTotSomPerc
            End Get
        End Property

        Public ReadOnly Property NumMSezIIColumn() As DataColumn
            Get
                Return dcNumMSezII
            End Get
        End Property

        Public ReadOnly Property TotReddColumn() As DataColumn
            Get
                Return dcTotRedd
            End Get
        End Property

        Public ReadOnly Property NumMSezIIIColumn() As DataColumn
            Get
                Return dcNumMSezIII
            End Get
        End Property

        Public ReadOnly Property TotRedditoColumn() As DataColumn
            Get
                Return dcTotReddito
            End Get
        End Property

        Public ReadOnly Property TotImpEstColumn() As DataColumn
            Get
                Return dcTotImpEst
            End Get
        End Property

        Public ReadOnly Property NumMSezIVColumn() As DataColumn
            Get
                Return dcNumMSezIV
            End Get
        End Property

        Public ReadOnly Property M17Column() As DataColumn
            Get
                Return dcM17
            End Get
        End Property

        Public ReadOnly Property NumMSezVColumn() As DataColumn
            Get
                Return dcNumMSezV
            End Get
        End Property

        Public ReadOnly Property M18c1Column() As DataColumn
            Get
                Return dcM18c1
            End Get
        End Property

        Public ReadOnly Property M18c2Column() As DataColumn
            Get
                Return dcM18c2
            End Get
        End Property

        Public ReadOnly Property NumMSezVIIColumn() As DataColumn
            Get
                Return dcNumMSezVII
            End Get
        End Property

        Public ReadOnly Property TotImpDaVerColumn() As DataColumn
            Get
                Return dcTotImpDaVer
            End Get
        End Property

        Public ReadOnly Property RataI_2Column() As DataColumn
            Get
                Return dcRataI_2
            End Get
        End Property

        Public ReadOnly Property RataII_2Column() As DataColumn
            Get
                Return dcRataII_2
            End Get
        End Property

        Public ReadOnly Property RataIII_2Column() As DataColumn
            Get
                Return dcRataIII_2
            End Get
        End Property

        Public ReadOnly Property RataI_2_2Column() As DataColumn
            Get
                Return dcRataI_2_2
            End Get
        End Property

        Public ReadOnly Property RataII_2_2Column() As DataColumn
            Get
                Return dcRataII_2_2
            End Get
        End Property

        Public ReadOnly Property RataIII_2_2Column() As DataColumn
            Get
                Return dcRataIII_2_2
            End Get
        End Property

        Public ReadOnly Property Annota1Column() As DataColumn
            Get
                Return dcAnnota1
            End Get
        End Property

        Public ReadOnly Property Annota2Column() As DataColumn
            Get
                Return dcAnnota2
            End Get
        End Property

        Public ReadOnly Property Annota3Column() As DataColumn
            Get
                Return dcAnnota3
            End Get
        End Property

        Public ReadOnly Property Annota4Column() As DataColumn
            Get
                Return dcAnnota4
            End Get
        End Property

        Public ReadOnly Property Annota5Column() As DataColumn
            Get
                Return dcAnnota5
            End Get
        End Property

        Public ReadOnly Property Annota6Column() As DataColumn
            Get
                Return dcAnnota6
            End Get
        End Property

        Public ReadOnly Property TotImpSostdaVersColumn() As DataColumn
            Get
                Return dcTotImpSostdaVers
            End Get
        End Property

        Public ReadOnly Property NumMSezIVBColumn() As DataColumn
            Get
                Return dcNumMSezIVB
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
        ''' Counts every row in Rows, including rows marked as deleted that have not yet been
        ''' accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return CType(Rows.Count, Integer)
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at a zero-based position in Rows. An index outside 0 to Count-1 raises
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_062Row
            Get
                Return CType(Rows(index), _750_062Row)
            End Get
        End Property

        ''' <summary>
        ''' Rebinds the clone's column fields by name, for the same reason as the dataset's Clone.
        ''' Without this, the clone's accessors would use the source table's columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_062DataTable = CType(MyBase.Clone, _750_062DataTable)
            cln.InitVars()
            Return cln
        End Function

        Public Function New_750_062Row() As _750_062Row
            ' Returns a detached row that already carries bridator Sys_Identity number but is not
            ' in the table until Add_750_062Row. The cast holds because NewRowFromBuilder
            ' builds _750_062Row instances.
            Return CType(NewRow, _750_062Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out completely instead of marking it as deleted. A later
        ''' update that looks for deleted rows will therefore not see it.
        ''' </summary>
        Public Sub Remove_750_062Row(ByVal row As _750_062Row)
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding the row checks the unique key, the AllowDBNull rules and MaxLength. A row built
        ''' by another table's New_750_062Row is rejected.
        ''' </summary>
        Public Sub Add_750_062Row(ByVal row As _750_062Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the raw Rows collection, so each item comes back as a DataRow and has to be
        ''' cast to _750_062Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements global.System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' ADO.NET calls this for every new or loaded row, so every row in this table is a
        ''' _750_062Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_062Row(builder)
        End Function

        ''' <summary>
        ''' Tells ADO.NET which element type to use when it builds row arrays for this table.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_062Row)
        End Function

        '''<summary>
        '''Find a row of the table using the primary key.
        '''</summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_062Row
            ' The values must follow the key's column order, which is ChiavePadre, ChiaveCustom
            ' and then Sys_NumArc. The call returns Nothing when no row matches, and Rows.Find
            ' raises MissingPrimaryKeyException if the table was built from a schema without this
            ' key.
            Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_062Row)
        End Function


    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <global.System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_062Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The owning table, cast once here. Every property below reaches its column through it.
        ''' </summary>
        Private dt750_062 As _750_062DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The row caches bridator owning table once, and every accessor reaches bridator column
            ' through it. The table's InitVars must already have bound the column fields.
            dt750_062 = CType(Table, _750_062DataTable)
        End Sub

        ''' <summary>
        ''' Reads go through GetFieldString with the column's item and name. Writes hand the item,
        ''' the new value and the name to SetField, and MaxLength still applies to whatever reaches
        ''' the row.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.FLAGColumn), dt750_062.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.FLAGColumn), Value, dt750_062.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.DatVarColumn), dt750_062.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.DatVarColumn), Value, dt750_062.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.OraVarColumn), dt750_062.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.OraVarColumn), Value, dt750_062.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.FlagEditColumn), dt750_062.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.FlagEditColumn), Value, dt750_062.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the first part of the unique key. Changing it on a row already in the table
        ''' checks the key again, and a collision raises a ConstraintException.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.ChiavePadreColumn), dt750_062.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.ChiavePadreColumn), Value, dt750_062.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.ChiaveCustomColumn), dt750_062.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.ChiaveCustomColumn), Value, dt750_062.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property Calc_M() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_062.Calc_MColumn), dt750_062.Calc_MColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The check tests whether the value's text appears inside "0|1". Among Short
                ' values only 0 and 1 pass: 1 passes, while 2 fails, and so does 10, because "10"
                ' does not occur in "0|1".
                If "0|1".Contains(Value.ToString) = False Then
                    ' A rejected value shows a modal message box and leaves the stored value
                    ' unchanged. No exception reaches the caller, so code that assigns 2 carries
                    ' on as if it had worked.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_M della tabella 750_062", Value.ToString))
                    Exit Property
                End If
                MyBase.SetField(Me(dt750_062.Calc_MColumn), Value, dt750_062.Calc_MColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Int64 properties read through GetFieldlong. This parameterless getter is the same as the
        ''' Boolean overload below when it is called with False.
        ''' </summary>
        Public Property TotReddInd() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotReddIndColumn), dt750_062.TotReddIndColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.TotReddIndColumn), Value, dt750_062.TotReddIndColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Passes bolNegative straight to GetFieldlong. This read-only overload is the only way to
        ''' read the column with True.
        ''' </summary>
        Public ReadOnly Property TotReddInd(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotReddIndColumn), dt750_062.TotReddIndColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotRitAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotRitAccColumn), dt750_062.TotRitAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.TotRitAccColumn), Value, dt750_062.TotRitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotRitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotRitAccColumn), dt750_062.TotRitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Short properties read through GetFieldShort, have no Boolean overload and check nothing
        ''' before storing.
        ''' </summary>
        Public Property NumMSezI() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_062.NumMSezIColumn), dt750_062.NumMSezIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(dt750_062.NumMSezIColumn), Value, dt750_062.NumMSezIColumn.ColumnName)
            End Set
        End Property

        Public Property TotSomPerc() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotSomPercColumn), dt750_062.TotSomPercColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.TotSomPercColumn), Value, dt750_062.TotSomPercColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotSomPerc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotSomPercColumn), dt750_062.TotSomPercColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumMSezII() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_062.NumMSezIIColumn), dt750_062.NumMSezIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(dt750_062.NumMSezIIColumn), Value, dt750_062.NumMSezIIColumn.ColumnName)
            End Set
        End Property

        Public Property TotRedd() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotReddColumn), dt750_062.TotReddColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.TotReddColumn), Value, dt750_062.TotReddColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotRedd(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotReddColumn), dt750_062.TotReddColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumMSezIII() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_062.NumMSezIIIColumn), dt750_062.NumMSezIIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(dt750_062.NumMSezIIIColumn), Value, dt750_062.NumMSezIIIColumn.ColumnName)
            End Set
        End Property

        Public Property TotReddito() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotRedditoColumn), dt750_062.TotRedditoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.TotRedditoColumn), Value, dt750_062.TotRedditoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotReddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotRedditoColumn), dt750_062.TotRedditoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotImpEst() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotImpEstColumn), dt750_062.TotImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.TotImpEstColumn), Value, dt750_062.TotImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotImpEstColumn), dt750_062.TotImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumMSezIV() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_062.NumMSezIVColumn), dt750_062.NumMSezIVColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(dt750_062.NumMSezIVColumn), Value, dt750_062.NumMSezIVColumn.ColumnName)
            End Set
        End Property

        Public Property M17() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.M17Column), dt750_062.M17Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.M17Column), Value, dt750_062.M17Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property M17(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.M17Column), dt750_062.M17Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumMSezV() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_062.NumMSezVColumn), dt750_062.NumMSezVColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(dt750_062.NumMSezVColumn), Value, dt750_062.NumMSezVColumn.ColumnName)
            End Set
        End Property

        Public Property M18c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.M18c1Column), dt750_062.M18c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.M18c1Column), Value, dt750_062.M18c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property M18c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.M18c1Column), dt750_062.M18c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property M18c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.M18c2Column), dt750_062.M18c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.M18c2Column), Value, dt750_062.M18c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property M18c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.M18c2Column), dt750_062.M18c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumMSezVII() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_062.NumMSezVIIColumn), dt750_062.NumMSezVIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(dt750_062.NumMSezVIIColumn), Value, dt750_062.NumMSezVIIColumn.ColumnName)
            End Set
        End Property

        Public Property TotImpDaVer() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotImpDaVerColumn), dt750_062.TotImpDaVerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.TotImpDaVerColumn), Value, dt750_062.TotImpDaVerColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpDaVer(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotImpDaVerColumn), dt750_062.TotImpDaVerColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Decimal properties follow the same pattern as the Int64 ones. The getter passes False to
        ''' GetFieldDec, and the overload below passes the caller's flag.
        ''' </summary>
        Public Property RataI_2() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataI_2Column), dt750_062.RataI_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(dt750_062.RataI_2Column), Value, dt750_062.RataI_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataI_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataI_2Column), dt750_062.RataI_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataII_2() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataII_2Column), dt750_062.RataII_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(dt750_062.RataII_2Column), Value, dt750_062.RataII_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataII_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataII_2Column), dt750_062.RataII_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataIII_2() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataIII_2Column), dt750_062.RataIII_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(dt750_062.RataIII_2Column), Value, dt750_062.RataIII_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataIII_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataIII_2Column), dt750_062.RataIII_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataI_2_2() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataI_2_2Column), dt750_062.RataI_2_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(dt750_062.RataI_2_2Column), Value, dt750_062.RataI_2_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataI_2_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataI_2_2Column), dt750_062.RataI_2_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataII_2_2() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataII_2_2Column), dt750_062.RataII_2_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(dt750_062.RataII_2_2Column), Value, dt750_062.RataII_2_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataII_2_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataII_2_2Column), dt750_062.RataII_2_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataIII_2_2() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataIII_2_2Column), dt750_062.RataIII_2_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(dt750_062.RataIII_2_2Column), Value, dt750_062.RataIII_2_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataIII_2_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_062.RataIII_2_2Column), dt750_062.RataIII_2_2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Notes are written through SetField without any check of their own. The column's
        ''' 60-character MaxLength is the only limit.
        ''' </summary>
        Public Property Annota1() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.Annota1Column), dt750_062.Annota1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.Annota1Column), Value, dt750_062.Annota1Column.ColumnName)
            End Set
        End Property

        Public Property Annota2() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.Annota2Column), dt750_062.Annota2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.Annota2Column), Value, dt750_062.Annota2Column.ColumnName)
            End Set
        End Property

        Public Property Annota3() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.Annota3Column), dt750_062.Annota3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.Annota3Column), Value, dt750_062.Annota3Column.ColumnName)
            End Set
        End Property

        Public Property Annota4() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.Annota4Column), dt750_062.Annota4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.Annota4Column), Value, dt750_062.Annota4Column.ColumnName)
            End Set
        End Property

        Public Property Annota5() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.Annota5Column), dt750_062.Annota5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.Annota5Column), Value, dt750_062.Annota5Column.ColumnName)
            End Set
        End Property

        Public Property Annota6() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.Annota6Column), dt750_062.Annota6Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.Annota6Column), Value, dt750_062.Annota6Column.ColumnName)
            End Set
        End Property

        Public Property TotImpSostdaVers() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotImpSostdaVersColumn), dt750_062.TotImpSostdaVersColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(dt750_062.TotImpSostdaVersColumn), Value, dt750_062.TotImpSostdaVersColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpSostdaVers(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_062.TotImpSostdaVersColumn), dt750_062.TotImpSostdaVersColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumMSezIVB() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_062.NumMSezIVBColumn), dt750_062.NumMSezIVBColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(dt750_062.NumMSezIVBColumn), Value, dt750_062.NumMSezIVBColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the last part of the unique key and is limited to 3 characters. It is the third
        ''' value FindByKey expects.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_062.Sys_NumArcColumn), dt750_062.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_062.Sys_NumArcColumn), Value, dt750_062.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The value is normally generated when the row is created by NewRow. This setter can
        ''' overwrite it, so nothing here enforces uniqueness of Sys_Identity.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_062.Sys_IdentityColumn), dt750_062.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(Me(dt750_062.Sys_IdentityColumn), Value, dt750_062.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Must be set on every new row before it is added, because the column refuses DBNull and
        ''' has no default.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_062.Sys_NumDicColumn), dt750_062.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(Me(dt750_062.Sys_NumDicColumn), Value, dt750_062.Sys_NumDicColumn.ColumnName)
            End Set
        End Property


    End Class

End Class
