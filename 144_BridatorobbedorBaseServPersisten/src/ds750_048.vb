' Defines a typed in-memory data set that holds one table of rows keyed by five columns, with
' typed accessors for string, 64-bit, 16-bit and 32-bit cells. The outer class owns the table and
' caches a reference to it. The nested table class creates the columns and the primary key and
' caches each column in a field. The nested row class reaches its cells only through those cached
' column fields of its owning table. A set is built either in code or from a serialized XML schema
' followed by its data, and on both paths the cached fields must be bound before any row is used;
' Clone binds them again on the copy.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_048
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    ''' <summary>
    ''' Typed reference to the table this set owns. It must be the very object that sits in Tables,
    ''' because rows created through the [_750_048] property are meant to belong to this set.
    ''' InitClass assigns it directly; InitVars finds it by name in Tables.
    ''' </summary>
    Private dt750_048 As _750_048DataTable
    
    ''' <summary>
    ''' A new instance always gets the table with all bridator columns and the five-column primary key,
    ''' through the nested table's InitClass.
    ''' </summary>
    Public Sub New()
        ' The base constructor runs first, so Tables exists and is empty when InitClass adds the
        ' typed table. InitClass must not run before it.
        MyBase.New
        Me.InitClass
    End Sub
    
    ''' <summary>
    ''' Rebuilds a set from serialization data in two stages. The structure comes from the XML
    ''' schema string stored under the "XmlSchema" entry, and the rows come from
    ''' GetSerializationData at the end. The structure stage must finish first, because rows can
    ''' only be loaded into tables and columns that already exist.
    ''' </summary>
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        ' GetValue throws when the entry is absent. The Else branch below therefore runs only when
        ' the entry exists but holds Nothing, and it then builds the structure in code exactly as
        ' the parameterless constructor does.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)),String)
        If (Not (strSchema) Is Nothing) Then
            ' A separate set receives the parsed schema. Its tables are never moved into this set.
            ' Only their names, settings and structure reach it, through the typed table
            ' constructor and the Merge below.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            Dim schemaReader As Global.System.Xml.XmlTextReader = New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema))
            ' With DTD processing prohibited, a schema string that contains a DTD makes
            ' ReadXmlSchema throw an XmlException instead of being read.
            schemaReader.DtdProcessing = Global.System.Xml.DtdProcessing.Prohibit
            ds.ReadXmlSchema(schemaReader)
            ' A schema without a table named "750_048" adds no typed table. Merge below then
            ' brings bridator tables in as plain DataTables, and the typed property stays Nothing.
            If (Not (ds.Tables("750_048")) Is Nothing) Then
                ' The typed table is added before Merge, so that Merge finds a table named
                ' "750_048" already here. Merge then adds the schema's columns to this typed
                ' instance instead of adding a plain DataTable under that name.
                MyBase.Tables.Add(New _750_048DataTable(ds.Tables("750_048")))
            End If
            ' The name and constraint enforcement are taken from the serialized schema, not from
            ' InitClass. A set serialized with EnforceConstraints False therefore comes back with
            ' it False, and duplicate keys are then not checked on add.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False and MissingSchemaAction.Add, every table and column in
            ' the schema that this set lacks is added. This is how the typed table, created with
            ' no columns, gets all of its columns. The schema-only set holds no rows, so this step
            ' brings structure only.
            MyBase.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Merge has just created the column objects, so the cached fields can only be bound
            ' now. If InitVars ran before Merge, every column field would stay Nothing, and every
            ' row accessor would then fail.
            Me.InitVars
        Else
            Me.InitClass
        End If
        ' Runs on both paths and loads the serialized rows into the tables prepared above. On the
        ' Else path they go into the table that InitClass built.
        MyBase.GetSerializationData(info, context)
    End Sub
    
    ''' <summary>
    ''' Re-binds the cached table field and, through the table, bridator column fields, looking them up
    ''' by name. Needed after anything that replaces the table or bridator columns, such as
    ''' deserialization or Clone. The Nothing check covers a schema that lacked the table.
    ''' </summary>
    Friend Sub InitVars()
        ' CType throws InvalidCastException if a table with this name exists but is not a
        ' _750_048DataTable. It yields Nothing when no table has that name.
        Me.dt750_048 = CType(MyBase.Tables("750_048"),_750_048DataTable)
        If (Not (Me.dt750_048) Is Nothing) Then
            Me.dt750_048.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        ' A fixed name and constraint enforcement on. With EnforceConstraints True, a row with a
        ' duplicate key, or with a key or Sys_NumDic cell left empty, is rejected when it is added
        ' or changed, not deferred.
        Me.DataSetName = "ds750_048"
        Me.EnforceConstraints = true
        ' The field is assigned before the table is added, so both refer to one object. No
        ' InitVars call is needed on this path, because the table's own InitClass binds each
        ' column field as it creates that column.
        Me.dt750_048 = New _750_048DataTable()
        MyBase.Tables.Add(Me.dt750_048)
    End Sub
    
    ''' <summary>
    ''' Returning False keeps the Tables collection from being persisted as a property. The
    ''' structure is restored instead from the schema string that the serialization constructor
    ''' reads.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' InitClass defines no relations. False keeps the Relations collection from being persisted as
    ''' a property, in the same way as ShouldSerializeTables.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returns the first table in Tables whose runtime type equals objtype exactly; a subclass or a
    ''' base type does not match. GetTabellaByType(GetType(ds750_048._750_048DataTable)) returns the
    ''' typed table. GetType(DataTable) matches only a plain table, such as one that Merge added. A
    ''' Nothing argument yields Nothing, since no table's type equals Nothing.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        For Each objTabella As DataTable In Tables
            ' objTabella is declared as DataTable but the function returns DataTableBase. With
            ' Option Strict Off this narrowing happens implicitly at run time, so a matched table
            ' that does not derive from DataTableBase throws InvalidCastException at the Return.
            If Object.Equals(objTabella.GetType, objtype) Then Return objTabella
        Next
        Return Nothing
    End Function
    
    ''' <summary>
    ''' Returns the cached field without any lookup by name. It therefore reflects the last
    ''' InitClass or InitVars call, not a later change to the contents of Tables.
    ''' </summary>
    Public ReadOnly Property [_750_048]() As _750_048DataTable
        Get
            Return Me.dt750_048
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone yields a new ds750_048 with this set's structure and no rows. Its tables
        ' and columns are separate objects from this set's, so the copy's cached fields must be
        ' bound again to its own objects before the copy's typed property or rows are used.
        Dim cln As ds750_048 = CType(MyBase.Clone,ds750_048)
        cln.InitVars
        Return cln
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_048DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field is assigned either by InitClass as the column is created or by
        ''' InitVars by name. Row properties reach their cells through these fields, so a field left
        ''' Nothing makes the matching row property fail for every row.
        ''' </summary>
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadreDic As Global.System.Data.DataColumn
        
        Private dcChiavePadreCustom As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcDenominazione As Global.System.Data.DataColumn
        
        Private dcN16c1 As Global.System.Data.DataColumn
        
        Private dcN16Somme As Global.System.Data.DataColumn
        
        Private dcN16Contr As Global.System.Data.DataColumn
        
        Private dcN16Inden As Global.System.Data.DataColumn
        
        Private dcN16Enasarco As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgr As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrNew As Global.System.Data.DataColumn
        
        Private dcN17MutuiImm As Global.System.Data.DataColumn
        
        Private dcN17MutuiMan As Global.System.Data.DataColumn
        
        Private dcN17Spese As Global.System.Data.DataColumn
        
        Private dcN17ErogStudio As Global.System.Data.DataColumn
        
        Private dcN17ErogSpett As Global.System.Data.DataColumn
        
        Private dcN17ErogMusic As Global.System.Data.DataColumn
        
        Private dcN17ErogSocc As Global.System.Data.DataColumn
        
        Private dcN17ErogVenezia As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamStraord As Global.System.Data.DataColumn
        
        Private dcN17AltriOneri As Global.System.Data.DataColumn
        
        Private dcN17c10 As Global.System.Data.DataColumn
        
        Private dcN17c20 As Global.System.Data.DataColumn
        
        Private dcN17c21 As Global.System.Data.DataColumn
        
        Private dcN17c22 As Global.System.Data.DataColumn
        
        Private dcN17c23 As Global.System.Data.DataColumn
        
        Private dcN17c26 As Global.System.Data.DataColumn
        
        Private dcN17ErogONLUS As Global.System.Data.DataColumn
        
        Private dcN17ErogOV As Global.System.Data.DataColumn
        
        Private dcN18c7 As Global.System.Data.DataColumn
        
        Private dcN23 As Global.System.Data.DataColumn
        
        Private dcN24 As Global.System.Data.DataColumn
        
        Private dcN25 As Global.System.Data.DataColumn
        
        Private dcProvNolImbar As Global.System.Data.DataColumn
        
        Private dcProCodFis As Global.System.Data.DataColumn
        
        Private dcProStato As Global.System.Data.DataColumn
        
        Private dcImpSosDedEx As Global.System.Data.DataColumn
        
        Private dcN17ErogCalam As Global.System.Data.DataColumn
        
        Private dcN26DiCui30 As Global.System.Data.DataColumn
        
        Private dcN26DiCui60 As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates the columns first, then assigns the base-class settings. The other constructor
        ''' makes the same five assignments, so a table gets identical settings on either path. A
        ''' change to one list must be made in the other.
        ''' </summary>
        Friend Sub New()
            ' The outer set's InitVars and the deserialization constructor find this table only by
            ' this name. A table created under another name would leave the set's typed property
            ' Nothing.
            MyBase.New("750_048")
            Me.InitClass
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        ''' <summary>
        ''' Used by the deserialization constructor. It takes only the name of the schema table,
        ''' none of bridator columns, and does not run InitClass. Columns come from the later Merge, and
        ''' the fields come from InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' The schema table's name is copied as it is. The outer set still looks the table up
            ' as "750_048", so only a schema table with that name is bound to the typed property.
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        ''' <summary>
        ''' Looks each column up by name. A column missing from the table leaves bridator field Nothing,
        ''' because the string indexer returns Nothing for an unknown name. The names here must
        ''' match those in InitClass exactly.
        ''' </summary>
        Friend Sub InitVars()
            ' Unlike InitClass, the order of these lookups does not matter. In InitClass, the
            ' order of the Columns.Add calls fixes each column's ordinal position.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcDenominazione = MyBase.Columns("Denominazione")
            Me.dcN16c1 = MyBase.Columns("N16c1")
            Me.dcN16Somme = MyBase.Columns("N16Somme")
            Me.dcN16Contr = MyBase.Columns("N16Contr")
            Me.dcN16Inden = MyBase.Columns("N16Inden")
            Me.dcN16Enasarco = MyBase.Columns("N16Enasarco")
            Me.dcN17MutuiAgr = MyBase.Columns("N17MutuiAgr")
            Me.dcN17MutuiAgrNew = MyBase.Columns("N17MutuiAgrNew")
            Me.dcN17MutuiImm = MyBase.Columns("N17MutuiImm")
            Me.dcN17MutuiMan = MyBase.Columns("N17MutuiMan")
            Me.dcN17Spese = MyBase.Columns("N17Spese")
            Me.dcN17ErogStudio = MyBase.Columns("N17ErogStudio")
            Me.dcN17ErogSpett = MyBase.Columns("N17ErogSpett")
            Me.dcN17ErogMusic = MyBase.Columns("N17ErogMusic")
            Me.dcN17ErogSocc = MyBase.Columns("N17ErogSocc")
            Me.dcN17ErogVenezia = MyBase.Columns("N17ErogVenezia")
            Me.dcN17ErogCalamStraord = MyBase.Columns("N17ErogCalamStraord")
            Me.dcN17AltriOneri = MyBase.Columns("N17AltriOneri")
            Me.dcN17c10 = MyBase.Columns("N17c10")
            Me.dcN17c20 = MyBase.Columns("N17c20")
            Me.dcN17c21 = MyBase.Columns("N17c21")
            Me.dcN17c22 = MyBase.Columns("N17c22")
            Me.dcN17c23 = MyBase.Columns("N17c23")
            Me.dcN17c26 = MyBase.Columns("N17c26")
            Me.dcN17ErogONLUS = MyBase.Columns("N17ErogONLUS")
            Me.dcN17ErogOV = MyBase.Columns("N17ErogOV")
            Me.dcN18c7 = MyBase.Columns("N18c7")
            Me.dcN23 = MyBase.Columns("N23")
            Me.dcN24 = MyBase.Columns("N24")
            Me.dcN25 = MyBase.Columns("N25")
            Me.dcProvNolImbar = MyBase.Columns("ProvNolImbar")
            Me.dcProCodFis = MyBase.Columns("ProCodFis")
            Me.dcProStato = MyBase.Columns("ProStato")
            Me.dcImpSosDedEx = MyBase.Columns("ImpSosDedEx")
            Me.dcN17ErogCalam = MyBase.Columns("N17ErogCalam")
            Me.dcN26DiCui30 = MyBase.Columns("N26DiCui30")
            Me.dcN26DiCui60 = MyBase.Columns("N26DiCui60")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
        Private Sub InitClass()
            ' The order of the Add calls below sets the column ordinals. A string column with
            ' MaxLength rejects a longer value with ArgumentException when the value is stored in
            ' a cell, so FLAG accepts "A" but not "AB".
            Me.dcFLAG = New Global.System.Data.DataColumn("FLAG", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            ' DatVar holds at most six characters and OraVar at most four. Only the length is
            ' enforced here, not any format, so any six-character string fits DatVar.
            Me.dcDatVar = New Global.System.Data.DataColumn("DatVar", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New Global.System.Data.DataColumn("OraVar", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New Global.System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            ' The "PK" extended property only adds an entry to the column's ExtendedProperties
            ' dictionary and does not put the column in any key. The real key is the
            ' UniqueConstraint at the end of InitClass, and its Sys_NumArc and Sys_Identity
            ' columns carry no such entry.
            Me.dcChiavePadreDic = New Global.System.Data.DataColumn("ChiavePadreDic", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            ' This key column and ChiaveCustom below each hold at most three characters, against
            ' four for ChiavePadreDic. A key value one character too long fails at the cell before
            ' any key check runs.
            Me.dcChiavePadreCustom = New Global.System.Data.DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New Global.System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            ' At most forty characters. The column is not part of the key, so two rows may share
            ' the same Denominazione.
            Me.dcDenominazione = New Global.System.Data.DataColumn("Denominazione", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDenominazione.MaxLength = 40
            MyBase.Columns.Add(Me.dcDenominazione)
            ' No default value is given, so in a new row this cell, like every numeric cell here
            ' except Sys_Identity, holds DBNull until it is set. What a row getter returns for
            ' DBNull is decided by the base helper it calls.
            Me.dcN16c1 = New Global.System.Data.DataColumn("N16c1", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN16c1)
            Me.dcN16Somme = New Global.System.Data.DataColumn("N16Somme", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN16Somme)
            Me.dcN16Contr = New Global.System.Data.DataColumn("N16Contr", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN16Contr)
            Me.dcN16Inden = New Global.System.Data.DataColumn("N16Inden", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN16Inden)
            Me.dcN16Enasarco = New Global.System.Data.DataColumn("N16Enasarco", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN16Enasarco)
            Me.dcN17MutuiAgr = New Global.System.Data.DataColumn("N17MutuiAgr", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17MutuiAgr)
            Me.dcN17MutuiAgrNew = New Global.System.Data.DataColumn("N17MutuiAgrNew", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17MutuiAgrNew)
            Me.dcN17MutuiImm = New Global.System.Data.DataColumn("N17MutuiImm", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17MutuiImm)
            Me.dcN17MutuiMan = New Global.System.Data.DataColumn("N17MutuiMan", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17MutuiMan)
            Me.dcN17Spese = New Global.System.Data.DataColumn("N17Spese", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17Spese)
            Me.dcN17ErogStudio = New Global.System.Data.DataColumn("N17ErogStudio", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogStudio)
            Me.dcN17ErogSpett = New Global.System.Data.DataColumn("N17ErogSpett", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogSpett)
            Me.dcN17ErogMusic = New Global.System.Data.DataColumn("N17ErogMusic", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogMusic)
            Me.dcN17ErogSocc = New Global.System.Data.DataColumn("N17ErogSocc", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogSocc)
            Me.dcN17ErogVenezia = New Global.System.Data.DataColumn("N17ErogVenezia", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogVenezia)
            Me.dcN17ErogCalamStraord = New Global.System.Data.DataColumn("N17ErogCalamStraord", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogCalamStraord)
            Me.dcN17AltriOneri = New Global.System.Data.DataColumn("N17AltriOneri", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17AltriOneri)
            Me.dcN17c10 = New Global.System.Data.DataColumn("N17c10", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c10)
            Me.dcN17c20 = New Global.System.Data.DataColumn("N17c20", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c20)
            Me.dcN17c21 = New Global.System.Data.DataColumn("N17c21", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c21)
            Me.dcN17c22 = New Global.System.Data.DataColumn("N17c22", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c22)
            Me.dcN17c23 = New Global.System.Data.DataColumn("N17c23", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c23)
            Me.dcN17c26 = New Global.System.Data.DataColumn("N17c26", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c26)
            Me.dcN17ErogONLUS = New Global.System.Data.DataColumn("N17ErogONLUS", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogONLUS)
            Me.dcN17ErogOV = New Global.System.Data.DataColumn("N17ErogOV", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogOV)
            ' Every numeric column from here to N25, and ProvNolImbar below, is Int64 with no
            ' length limit and no null restriction. Rows may leave any of them empty.
            Me.dcN18c7 = New Global.System.Data.DataColumn("N18c7", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN18c7)
            Me.dcN23 = New Global.System.Data.DataColumn("N23", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN23)
            Me.dcN24 = New Global.System.Data.DataColumn("N24", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN24)
            Me.dcN25 = New Global.System.Data.DataColumn("N25", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN25)
            Me.dcProvNolImbar = New Global.System.Data.DataColumn("ProvNolImbar", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProvNolImbar)
            ' ProCodFis holds at most eleven characters, and it is the last string column before
            ' the Sys_ columns.
            Me.dcProCodFis = New Global.System.Data.DataColumn("ProCodFis", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcProCodFis.MaxLength = 11
            MyBase.Columns.Add(Me.dcProCodFis)
            ' This is the only Int16 column. Its row property is Short and, unlike the Int64
            ' columns, has no overload that takes a Boolean flag.
            Me.dcProStato = New Global.System.Data.DataColumn("ProStato", GetType(System.Int16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProStato)
            ' Declared after ProStato but Int64 like the earlier amounts, so its row property has
            ' the usual pair of a plain getter and a flag-taking getter.
            Me.dcImpSosDedEx = New Global.System.Data.DataColumn("ImpSosDedEx", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSosDedEx)
            Me.dcN17ErogCalam = New Global.System.Data.DataColumn("N17ErogCalam", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogCalam)
            Me.dcN26DiCui30 = New Global.System.Data.DataColumn("N26DiCui30", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN26DiCui30)
            Me.dcN26DiCui60 = New Global.System.Data.DataColumn("N26DiCui60", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN26DiCui60)
            ' At most three characters. It sits in the key next to Sys_Identity, so two rows that
            ' differ only in Sys_NumArc have different keys.
            Me.dcSys_NumArc = New Global.System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New Global.System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            ' With AutoIncrement, seed 1 and step 1, rows created by this table get counter values
            ' 1, 2, 3 and so on as they are created. Callers therefore need not set Sys_Identity
            ' before adding a row.
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New Global.System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            ' AllowDBNull is False, but this column has no default and no counter. Add_750_048Row
            ' therefore throws NoNullAllowedException for a row whose Sys_NumDic was never set.
            ' The column is not part of the key.
            Me.dcSys_NumDic.AllowDBNull = false
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' True makes these five columns the table's PrimaryKey, which also sets AllowDBNull
            ' False on them. A row with any of them unset cannot be added. Because Sys_Identity is
            ' in the key, two rows may share the three Chiave values and Sys_NumArc and still be
            ' distinct through their identity. FindByKey passes bridator values in this column order.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Uqc750_048", New Global.System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, true))
        End Sub
        
        ''' <summary>
        ''' Each of these column properties returns the field bound by InitClass or InitVars. After
        ''' a deserialization whose schema lacked a column, the property yields Nothing, and code
        ''' that builds sort or filter text from it must allow for that.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        ''' <summary>
        ''' This property and the next two return the three string key columns, in the order they
        ''' hold in the key constraint. They are also the only columns that carry the "PK" extended
        ''' property.
        ''' </summary>
        Public ReadOnly Property ChiavePadreDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached column object itself. Changing its properties, such as MaxLength,
        ''' changes the table for every row.
        ''' </summary>
        Public ReadOnly Property DenominazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenominazione
            End Get
        End Property
        
        Public ReadOnly Property N16c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16c1
            End Get
        End Property
        
        Public ReadOnly Property N16SommeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Somme
            End Get
        End Property
        
        Public ReadOnly Property N16ContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Contr
            End Get
        End Property
        
        Public ReadOnly Property N16IndenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Inden
            End Get
        End Property
        
        Public ReadOnly Property N16EnasarcoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Enasarco
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiAgr
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiAgrNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiAgrNew
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiImm
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiMan
            End Get
        End Property
        
        Public ReadOnly Property N17SpeseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17Spese
            End Get
        End Property
        
        Public ReadOnly Property N17ErogStudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogStudio
            End Get
        End Property
        
        Public ReadOnly Property N17ErogSpettColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogSpett
            End Get
        End Property
        
        Public ReadOnly Property N17ErogMusicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogMusic
            End Get
        End Property
        
        Public ReadOnly Property N17ErogSoccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogSocc
            End Get
        End Property
        
        Public ReadOnly Property N17ErogVeneziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogVenezia
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamStraordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogCalamStraord
            End Get
        End Property
        
        Public ReadOnly Property N17AltriOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17AltriOneri
            End Get
        End Property
        
        Public ReadOnly Property N17c10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c10
            End Get
        End Property
        
        Public ReadOnly Property N17c20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c20
            End Get
        End Property
        
        Public ReadOnly Property N17c21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c21
            End Get
        End Property
        
        Public ReadOnly Property N17c22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c22
            End Get
        End Property
        
        Public ReadOnly Property N17c23Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c23
            End Get
        End Property
        
        Public ReadOnly Property N17c26Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c26
            End Get
        End Property
        
        Public ReadOnly Property N17ErogONLUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogONLUS
            End Get
        End Property
        
        Public ReadOnly Property N17ErogOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogOV
            End Get
        End Property
        
        Public ReadOnly Property N18c7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c7
            End Get
        End Property
        
        Public ReadOnly Property N23Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN23
            End Get
        End Property
        
        Public ReadOnly Property N24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN24
            End Get
        End Property
        
        Public ReadOnly Property N25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN25
            End Get
        End Property
        
        Public ReadOnly Property ProvNolImbarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNolImbar
            End Get
        End Property
        
        Public ReadOnly Property ProCodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProCodFis
            End Get
        End Property
        
        Public ReadOnly Property ProStatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProStato
            End Get
        End Property
        
        Public ReadOnly Property ImpSosDedExColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosDedEx
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogCalam
            End Get
        End Property
        
        Public ReadOnly Property N26DiCui30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN26DiCui30
            End Get
        End Property
        
        Public ReadOnly Property N26DiCui60Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN26DiCui60
            End Get
        End Property
        
        ''' <summary>
        ''' Sys_NumArcColumn and Sys_IdentityColumn return the last two key columns.
        ''' Sys_NumDicColumn returns the one required column outside the key.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in the collection, including rows marked Deleted that have not yet been
        ''' accepted. It can therefore exceed the number of rows a caller treats as live. Rows taken
        ''' out with Remove_750_048Row are no longer counted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The index is zero-based, and a value outside 0 to Count - 1 throws
        ''' IndexOutOfRangeException from the row collection. The cast succeeds for rows this table
        ''' created, because NewRowFromBuilder makes each of them a _750_048Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_048Row
            Get
                Return CType(MyBase.Rows(index),_750_048Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The copy has this table's columns and constraints but no rows. Its column objects
            ' are new, so InitVars binds the copy's fields to them; without it, the copy's row
            ' properties would not reach the copy's own columns.
            Dim cln As _750_048DataTable = CType(MyBase.Clone,_750_048DataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The new row is detached. It has this table's columns, a Sys_Identity value from the
        ''' counter and DBNull in the other cells, but it is neither in Rows nor counted until
        ''' Add_750_048Row.
        ''' </summary>
        Public Function New_750_048Row() As _750_048Row
            Return CType(MyBase.NewRow,_750_048Row)
        End Function
        
        ''' <summary>
        ''' Rows.Remove acts as Delete followed by AcceptChanges on that row. The row leaves the
        ''' collection at once, and no Deleted row stays behind in Rows.
        ''' </summary>
        Public Sub Remove_750_048Row(ByVal row As _750_048Row)
            MyBase.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Adding checks the rules set up in InitClass. A row whose five key cells equal those of
        ''' an existing row throws ConstraintException. A row with Sys_NumDic unset throws
        ''' NoNullAllowedException. A row that already belongs to a table throws ArgumentException.
        ''' </summary>
        Public Sub Add_750_048Row(ByVal row As _750_048Row)
            MyBase.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Returns the row collection's enumerator, so For Each over the table yields items typed
        ''' as Object. Each item must be cast to _750_048Row before its typed properties are used.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Called whenever this table creates a row, NewRow included. Rows made here are therefore
        ''' _750_048Row instances whose constructor caches this table.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_048Row(builder)
        End Function
        
        ''' <summary>
        ''' Gives the framework the row type, so that arrays of rows it creates for this table are
        ''' typed as _750_048Row.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_048Row)
        End Function
        
        ''' <summary>
        ''' FindByKey("A1", "B", "C", "001", 5) returns the row whose five key cells equal those
        ''' values, or Nothing if there is none. With the default CaseSensitive False, "a1" finds
        ''' the same row. A table with no primary key, such as one whose deserialized schema carried
        ''' none, makes Find throw MissingPrimaryKeyException.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_048Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}),_750_048Row)
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_048Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' The owning table, cached when the row is built. Every accessor reaches bridator column
        ''' through this field, so the table's column fields must be bound before any row is read or
        ''' written.
        ''' </summary>
        Private dt750_048 As _750_048DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The row builder has already set the row's Table when the base constructor returns.
            ' The cast therefore yields the owning table, and every property below reaches its
            ' column through this cached reference.
            Me.dt750_048 = CType(Me.Table,_750_048DataTable)
        End Sub
        
        ''' <summary>
        ''' String properties read with GetFieldString, passing the cell value and the column name.
        ''' They write with SetField, passing the current cell, the new value and the name. How
        ''' DBNull and Nothing are converted is up to those base helpers.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_048.FLAGColumn), Me.dt750_048.FLAGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.FLAGColumn), value, Me.dt750_048.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_048.DatVarColumn), Me.dt750_048.DatVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.DatVarColumn), value, Me.dt750_048.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_048.OraVarColumn), Me.dt750_048.OraVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.OraVarColumn), value, Me.dt750_048.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_048.FlagEditColumn), Me.dt750_048.FlagEditColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.FlagEditColumn), value, Me.dt750_048.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Writing this property, or any of the other four key properties, on a row that is already
        ''' in the table changes that row's key. If the new five values equal another row's key, the
        ''' write throws ConstraintException while constraints are enforced.
        ''' </summary>
        Public Property ChiavePadreDic() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_048.ChiavePadreDicColumn), Me.dt750_048.ChiavePadreDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.ChiavePadreDicColumn), value, Me.dt750_048.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadreCustom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_048.ChiavePadreCustomColumn), Me.dt750_048.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.ChiavePadreCustomColumn), value, Me.dt750_048.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_048.ChiaveCustomColumn), Me.dt750_048.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.ChiaveCustomColumn), value, Me.dt750_048.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property Denominazione() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_048.DenominazioneColumn), Me.dt750_048.DenominazioneColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.DenominazioneColumn), value, Me.dt750_048.DenominazioneColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The plain getter passes False as the third argument to GetFieldlong. The overload below
        ''' passes the caller's flag, so N16c1 and N16c1(False) return the same value.
        ''' </summary>
        Public Property N16c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N16c1Column), Me.dt750_048.N16c1Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N16c1Column), value, Me.dt750_048.N16c1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This overload is ReadOnly. The flag affects reading only, and values are always written
        ''' through the plain property.
        ''' </summary>
        Public ReadOnly Property N16c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N16c1Column), Me.dt750_048.N16c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Uses the same read and write pattern as N16c1. Every Int64 column in this row has such a
        ''' pair, while the String, Int16 and Int32 properties have only the plain form.
        ''' </summary>
        Public Property N16Somme() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N16SommeColumn), Me.dt750_048.N16SommeColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N16SommeColumn), value, Me.dt750_048.N16SommeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Somme(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N16SommeColumn), Me.dt750_048.N16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Contr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N16ContrColumn), Me.dt750_048.N16ContrColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N16ContrColumn), value, Me.dt750_048.N16ContrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Contr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N16ContrColumn), Me.dt750_048.N16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Inden() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N16IndenColumn), Me.dt750_048.N16IndenColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N16IndenColumn), value, Me.dt750_048.N16IndenColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Inden(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N16IndenColumn), Me.dt750_048.N16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Enasarco() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N16EnasarcoColumn), Me.dt750_048.N16EnasarcoColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N16EnasarcoColumn), value, Me.dt750_048.N16EnasarcoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Enasarco(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N16EnasarcoColumn), Me.dt750_048.N16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The property type Long matches the Int64 column, so a value passes between property and
        ''' cell with no narrowing in either direction.
        ''' </summary>
        Public Property N17MutuiAgr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17MutuiAgrColumn), Me.dt750_048.N17MutuiAgrColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17MutuiAgrColumn), value, Me.dt750_048.N17MutuiAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17MutuiAgrColumn), Me.dt750_048.N17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgrNew() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17MutuiAgrNewColumn), Me.dt750_048.N17MutuiAgrNewColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17MutuiAgrNewColumn), value, Me.dt750_048.N17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgrNew(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17MutuiAgrNewColumn), Me.dt750_048.N17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiImm() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17MutuiImmColumn), Me.dt750_048.N17MutuiImmColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17MutuiImmColumn), value, Me.dt750_048.N17MutuiImmColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiImm(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17MutuiImmColumn), Me.dt750_048.N17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiMan() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17MutuiManColumn), Me.dt750_048.N17MutuiManColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17MutuiManColumn), value, Me.dt750_048.N17MutuiManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17MutuiManColumn), Me.dt750_048.N17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17Spese() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17SpeseColumn), Me.dt750_048.N17SpeseColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17SpeseColumn), value, Me.dt750_048.N17SpeseColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17Spese(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17SpeseColumn), Me.dt750_048.N17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogStudio() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogStudioColumn), Me.dt750_048.N17ErogStudioColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17ErogStudioColumn), value, Me.dt750_048.N17ErogStudioColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogStudio(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogStudioColumn), Me.dt750_048.N17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSpett() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogSpettColumn), Me.dt750_048.N17ErogSpettColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17ErogSpettColumn), value, Me.dt750_048.N17ErogSpettColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSpett(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogSpettColumn), Me.dt750_048.N17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogMusic() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogMusicColumn), Me.dt750_048.N17ErogMusicColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17ErogMusicColumn), value, Me.dt750_048.N17ErogMusicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogMusic(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogMusicColumn), Me.dt750_048.N17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSocc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogSoccColumn), Me.dt750_048.N17ErogSoccColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17ErogSoccColumn), value, Me.dt750_048.N17ErogSoccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSocc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogSoccColumn), Me.dt750_048.N17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogVenezia() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogVeneziaColumn), Me.dt750_048.N17ErogVeneziaColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17ErogVeneziaColumn), value, Me.dt750_048.N17ErogVeneziaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogVenezia(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogVeneziaColumn), Me.dt750_048.N17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This property and N17ErogCalam further down read and write two separate columns. Setting
        ''' one leaves the other unchanged.
        ''' </summary>
        Public Property N17ErogCalamStraord() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogCalamStraordColumn), Me.dt750_048.N17ErogCalamStraordColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17ErogCalamStraordColumn), value, Me.dt750_048.N17ErogCalamStraordColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamStraord(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogCalamStraordColumn), Me.dt750_048.N17ErogCalamStraordColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17AltriOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17AltriOneriColumn), Me.dt750_048.N17AltriOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17AltriOneriColumn), value, Me.dt750_048.N17AltriOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17AltriOneri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17AltriOneriColumn), Me.dt750_048.N17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The columns from N17c10 to N17c26 are numbered with gaps in between. Each one is an
        ''' independent Int64 cell, and nothing here derives one from another.
        ''' </summary>
        Public Property N17c10() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c10Column), Me.dt750_048.N17c10Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17c10Column), value, Me.dt750_048.N17c10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c10(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c10Column), Me.dt750_048.N17c10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c20() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c20Column), Me.dt750_048.N17c20Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17c20Column), value, Me.dt750_048.N17c20Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c20(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c20Column), Me.dt750_048.N17c20Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c21() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c21Column), Me.dt750_048.N17c21Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17c21Column), value, Me.dt750_048.N17c21Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c21(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c21Column), Me.dt750_048.N17c21Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c22() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c22Column), Me.dt750_048.N17c22Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17c22Column), value, Me.dt750_048.N17c22Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c22(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c22Column), Me.dt750_048.N17c22Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c23() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c23Column), Me.dt750_048.N17c23Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17c23Column), value, Me.dt750_048.N17c23Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c23(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c23Column), Me.dt750_048.N17c23Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c26() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c26Column), Me.dt750_048.N17c26Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17c26Column), value, Me.dt750_048.N17c26Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c26(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17c26Column), Me.dt750_048.N17c26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogONLUS() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogONLUSColumn), Me.dt750_048.N17ErogONLUSColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17ErogONLUSColumn), value, Me.dt750_048.N17ErogONLUSColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogONLUSColumn), Me.dt750_048.N17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogOV() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogOVColumn), Me.dt750_048.N17ErogOVColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17ErogOVColumn), value, Me.dt750_048.N17ErogOVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogOVColumn), Me.dt750_048.N17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c7() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N18c7Column), Me.dt750_048.N18c7Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N18c7Column), value, Me.dt750_048.N18c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N18c7Column), Me.dt750_048.N18c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N23() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N23Column), Me.dt750_048.N23Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N23Column), value, Me.dt750_048.N23Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N23(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N23Column), Me.dt750_048.N23Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N24() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N24Column), Me.dt750_048.N24Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N24Column), value, Me.dt750_048.N24Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N24(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N24Column), Me.dt750_048.N24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N25() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N25Column), Me.dt750_048.N25Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N25Column), value, Me.dt750_048.N25Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N25(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N25Column), Me.dt750_048.N25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The last Int64 column before ProCodFis. It keeps the same pair of getters, with False as
        ''' the default flag.
        ''' </summary>
        Public Property ProvNolImbar() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.ProvNolImbarColumn), Me.dt750_048.ProvNolImbarColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.ProvNolImbarColumn), value, Me.dt750_048.ProvNolImbarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.ProvNolImbarColumn), Me.dt750_048.ProvNolImbarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The cell holds at most eleven characters. A longer string is rejected at the cell if the
        ''' base helper stores it as given.
        ''' </summary>
        Public Property ProCodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_048.ProCodFisColumn), Me.dt750_048.ProCodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.ProCodFisColumn), value, Me.dt750_048.ProCodFisColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Reads through GetFieldShort, the only Short reader in this row. The Boolean flag taken
        ''' by the Long readers does not apply to this column.
        ''' </summary>
        Public Property ProStato() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_048.ProStatoColumn), Me.dt750_048.ProStatoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.ProStatoColumn), value, Me.dt750_048.ProStatoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Another Int64 pair, declared after the Int16 column. The flag-taking overload follows
        ''' below as for the other amounts.
        ''' </summary>
        Public Property ImpSosDedEx() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.ImpSosDedExColumn), Me.dt750_048.ImpSosDedExColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.ImpSosDedExColumn), value, Me.dt750_048.ImpSosDedExColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedEx(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.ImpSosDedExColumn), Me.dt750_048.ImpSosDedExColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogCalam() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogCalamColumn), Me.dt750_048.N17ErogCalamColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N17ErogCalamColumn), value, Me.dt750_048.N17ErogCalamColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N17ErogCalamColumn), Me.dt750_048.N17ErogCalamColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' N26DiCui30 and N26DiCui60 are separate cells. Nothing in this class ties their values to
        ''' each other or to any other column.
        ''' </summary>
        Public Property N26DiCui30() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N26DiCui30Column), Me.dt750_048.N26DiCui30Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N26DiCui30Column), value, Me.dt750_048.N26DiCui30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N26DiCui30(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N26DiCui30Column), Me.dt750_048.N26DiCui30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N26DiCui60() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N26DiCui60Column), Me.dt750_048.N26DiCui60Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.N26DiCui60Column), value, Me.dt750_048.N26DiCui60Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N26DiCui60(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_048.N26DiCui60Column), Me.dt750_048.N26DiCui60Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Part of the key like the three Chiave properties. Writing it on a row that is already in
        ''' the table gives the row a different key.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_048.Sys_NumArcColumn), Me.dt750_048.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.Sys_NumArcColumn), value, Me.dt750_048.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Normally filled from the table's counter when the row is created. Assigning it by hand
        ''' to a value that already belongs to a row with the same other four key values makes the
        ''' write fail the key constraint.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_048.Sys_IdentityColumn), Me.dt750_048.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.Sys_IdentityColumn), value, Me.dt750_048.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read through GetFieldInt like Sys_Identity. It must be set before the row is added,
        ''' because the column refuses DBNull and has no default.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_048.Sys_NumDicColumn), Me.dt750_048.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_048.Sys_NumDicColumn), value, Me.dt750_048.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
