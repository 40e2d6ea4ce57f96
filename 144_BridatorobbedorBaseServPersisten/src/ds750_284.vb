' Defines a serializable typed DataSet with a single table of 42 columns and one typed row class,
' and provides strongly typed ways to create, restore, clone, search and edit that table. A new
' DataSet builds its schema through InitClass. The serialization constructor rebuilds the schema
' from the saved XML schema and then restores the rows. The nested table class declares the
' columns, their length limits and a five-column primary key. It caches each DataColumn in a
' field, and InitVars must rebind those fields whenever the table is rebuilt from a schema or
' cloned. Rows cache their owning table and read and write every cell through its column fields,
' so those fields must be bound before any row is created. The setters for six Int16 columns
' reject values outside fixed lists.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Runtime.Serialization
Imports System.IO
Imports System.Xml


''' <summary>
''' Typed DataSet holding exactly one table, 750_284. DebuggerStepThrough makes the debugger step
''' over bridator members.
''' </summary>
<Serializable(),System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_284
Inherits DataSetBase
    ''' <summary>
    ''' Typed table held by this DataSet. InitClass or InitVars sets it. It is Nothing when a
    ''' restored schema has no table named 750_284, and the _750_284 property then returns Nothing
    ''' as well.
    ''' </summary>
    Private dt750_284 As _750_284DataTable

''' <summary>
''' A fresh instance starts with the full default schema and no rows, because InitClass creates the
''' one typed table with all columns and the unique constraint.
''' </summary>
Public Sub New()    
MyBase.New
    InitClass
End Sub



''' <summary>
''' Runs when a serialized ds750_284 is restored. The saved XML schema decides the shape of the
''' table; InitClass is used only when no schema string is stored.
''' </summary>
Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
MyBase.New

    ' SerializationInfo.GetValue throws a SerializationException if no "XmlSchema" entry exists,
    ' so the payload must carry that key even when it holds a null string.
    Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))

    If Not (strSchema Is Nothing) Then
        Dim ds As DataSet = New DataSet()
        ' A scratch DataSet reads only the schema, with no rows, so its tables serve purely as
        ' templates for names, columns and constraints.
        ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
        ' The typed table is added only when the schema has a table with exactly this name. It is
        ' built from the name alone, so at this point it has no columns; they arrive with the
        ' Merge below.
        If (Not (ds.Tables("750_284")) Is Nothing) Then
            Me.Tables.Add(New _750_284DataTable(ds.Tables("750_284")))
        End If
        ' The DataSet name and the constraint setting come from the saved schema rather than from
        ' InitClass, so a restored instance keeps whatever the serialized one used.
        Me.DataSetName = ds.DataSetName
        Me.EnforceConstraints = ds.EnforceConstraints
        ' Merge with MissingSchemaAction.Add matches tables by name. It copies the scratch table's
        ' columns and constraints into the typed table added above, and adds any other schema
        ' tables as plain DataTables. Passing False for preserveChanges does not matter here
        ' because the scratch DataSet has no rows.
        Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
        ' InitVars must come after the Merge, because only now do the named columns exist in the
        ' typed table for its column fields to bind to.
        InitVars()
    Else
        ' Without a stored schema the default schema is built, so the row data restored next must
        ' fit the columns InitClass declares.
        InitClass()
    End If
    ' Row data is read last, once the typed table and bridator columns exist, so the restored rows
    ' become _750_284Row objects.
    Me.GetSerializationData(info, context)

End Sub


''' <summary>
''' Rebinds the DataSet's table field, and through it the table's column fields, to objects already
''' in Tables. Deserialization and Clone both need this, because they produce tables that InitClass
''' did not create.
''' </summary>
Friend Sub InitVars()
    ' The lookup yields Nothing when no table named 750_284 is present, and the If below then
    ' skips the column binding.
    dt750_284 = CType(Me.Tables("750_284"),_750_284DataTable)

If Not dt750_284 Is Nothing Then dt750_284.InitVars  
End Sub


''' <summary>
''' Builds the default schema: sets the DataSet name, turns on constraint checking and adds one new
''' typed table, whose own InitClass creates every column.
''' </summary>
Private Sub InitClass()
    Me.DataSetName = "ds750_284"
    ' With EnforceConstraints on, the five-column unique constraint and the non-null columns are
    ' checked each time a row is added or edited.
    Me.EnforceConstraints = True
    dt750_284 = New _750_284DataTable()
    Me.Tables.Add(dt750_284)
End Sub


''' <summary>
''' Returning False tells serialization that relies on the ShouldSerialize pattern to skip the
''' Tables collection, because the constructors rebuild it themselves.
''' </summary>
Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
End Function


''' <summary>
''' Relations are skipped for the same reason. This DataSet defines no relations, since it holds
''' only one table.
''' </summary>
Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
End Function


''' <summary>
''' Returns the first table whose runtime type is exactly objtype, or Nothing if none matches. For
''' example, GetType(_750_284DataTable) returns the typed table, while GetType(DataTable) matches
''' nothing unless a Merge added a plain table.
''' </summary>
Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
    For Each dtb As DataTable In Me.Tables
        ' Object.Equals on the two Type objects tests exact identity, so a subclass or base class
        ' of objtype never counts as a match.
        If Object.Equals(dtb.GetType, objtype) Then Return CType(dtb, DataTableBase)
    Next
    Return Nothing
End Function 'GetTabellaByType


''' <summary>
''' Gives typed access to the single table through the cached field. It does not search Tables on
''' each call, so it depends on InitClass or InitVars having set the field.
''' </summary>
Public ReadOnly Property _750_284 As _750_284DataTable
Get
        Return dt750_284
    End Get
End Property 


''' <summary>
''' The base Clone copies the schema without rows into a new ds750_284. InitVars then points the
''' clone's fields at the clone's own table and columns, so the clone does not keep references to
''' this instance's objects.
''' </summary>
Public Overloads Overrides Function Clone() As DataSet
    Dim ds750_284 As ds750_284 = CType(MyBase.Clone, ds750_284)
    ds750_284.InitVars()
    Return ds750_284
End Function


''' <summary>
''' Typed table holding the 42 columns. It offers column accessors, typed row creation, addition and
''' removal, and a lookup by the five-column primary key.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()> _
Public Class _750_284DataTable
    Inherits DataTableBase
    Implements System.Collections.IEnumerable


    ''' <summary>
    ''' Each dc field caches one DataColumn so that row properties can reach their cell without a
    ''' lookup by name. InitClass fills these fields on a new table, and InitVars rebinds them on a
    ''' restored or cloned one.
    ''' </summary>
    Private dcFLAG As DataColumn
    Private dcDatVar As DataColumn
    Private dcOraVar As DataColumn
    Private dcFlagEdit As DataColumn
    Private dcChiavePadreDic As DataColumn
    Private dcChiavePadreCustom As DataColumn
    Private dcChiaveCustom As DataColumn
    Private dcChiaveMov As DataColumn
    Private dcSingolo As DataColumn
    Private dcCalcolo As DataColumn
    Private dcCognome As DataColumn
    Private dcNome As DataColumn
    Private dcTipo As DataColumn
    Private dcPercentuale As DataColumn
    Private dcOre As DataColumn
    Private dcGG As DataColumn
    Private dcAreaAtti As DataColumn
    Private dcSoggMinimis As DataColumn
    Private dcApllicaDedBase As DataColumn
    Private dcFlagDedSpett As DataColumn
    Private dcDedSpett As DataColumn
    Private dcRetribuzione As DataColumn
    Private dcContrAssic As DataColumn
    Private dcContrPrev As DataColumn
    Private dcSpeseAppr As DataColumn
    Private dcSpesePers As DataColumn
    Private dcE_DiCuiAtt As DataColumn
    Private dcBarrAmmCompl As DataColumn
    Private dcTipoContratto As DataColumn
    Private dcTipoLavInd As DataColumn
    Private dcMediaOccPrec As DataColumn
    Private dcGiorniInd As DataColumn
    Private dcCosDipNeo As DataColumn
    Private dcLimDedInd As DataColumn
    Private dcDedTeoSpett As DataColumn
    Private dcProvenienza As DataColumn
    Private dcCosComplDip As DataColumn
    Private dcDeduzTrasferte As DataColumn
    Private dcFlagDeduzTrasf As DataColumn
    ''' <summary>
    ''' Sys_NumArc carries no "PK" extended property, yet it is the fifth column of the unique
    ''' primary key built at the end of InitClass.
    ''' </summary>
    Private dcSys_NumArc As DataColumn
    ''' <summary>
    ''' Sys_Identity is the auto-incrementing, non-null integer column. Its values are assigned by
    ''' the table when each row is created.
    ''' </summary>
    Private dcSys_Identity As DataColumn
    Private dcSys_NumDic As DataColumn


''' <summary>
''' Used when ds750_284 builds its default schema. It creates all columns and then sets the
''' base-class metadata, which must match the values set in the other constructor.
''' </summary>
Friend Sub New()
    MyBase.New("750_284")
    InitClass()
    Me.NomeDatabase = "TELROTRO-2024"
    Me.YearForDbUnico = "2024"
    Me.Schema = ""
    Me.OrdineAggiornamento = 0
    Me.ProgramNs = "obbedor"
End Sub

''' <summary>
''' Used only during deserialization. It takes just the name of the template table, and its columns
''' come later from the Merge in the DataSet's serialization constructor. InitClass is not called,
''' so the column fields stay empty until InitVars runs.
''' </summary>
Friend Sub New(ByVal table As DataTable)
    MyBase.New(table.TableName)
    Me.NomeDatabase = "TELROTRO-2024"
    Me.YearForDbUnico = "2024"
    Me.Schema = ""
    Me.OrdineAggiornamento = 0
    Me.ProgramNs = "obbedor"
End Sub


''' <summary>
''' Looks up every column by name. DataColumnCollection returns Nothing for a missing name, so a
''' column absent from a restored schema leaves its field Nothing, and the matching row property
''' then fails when it reads the column name.
''' </summary>
Friend Sub InitVars()
    dcFLAG = MyBase.Columns("FLAG")
    dcDatVar = MyBase.Columns("DatVar")
    dcOraVar = MyBase.Columns("OraVar")
    dcFlagEdit = MyBase.Columns("FlagEdit")
    dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
    dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
    dcChiaveCustom = MyBase.Columns("ChiaveCustom")
    dcChiaveMov = MyBase.Columns("ChiaveMov")
    dcSingolo = MyBase.Columns("Singolo")
    dcCalcolo = MyBase.Columns("Calcolo")
    dcCognome = MyBase.Columns("Cognome")
    dcNome = MyBase.Columns("Nome")
    dcTipo = MyBase.Columns("Tipo")
    dcPercentuale = MyBase.Columns("Percentuale")
    dcOre = MyBase.Columns("Ore")
    dcGG = MyBase.Columns("GG")
    dcAreaAtti = MyBase.Columns("AreaAtti")
    dcSoggMinimis = MyBase.Columns("SoggMinimis")
    dcApllicaDedBase = MyBase.Columns("ApllicaDedBase")
    dcFlagDedSpett = MyBase.Columns("FlagDedSpett")
    dcDedSpett = MyBase.Columns("DedSpett")
    dcRetribuzione = MyBase.Columns("Retribuzione")
    dcContrAssic = MyBase.Columns("ContrAssic")
    dcContrPrev = MyBase.Columns("ContrPrev")
    dcSpeseAppr = MyBase.Columns("SpeseAppr")
    dcSpesePers = MyBase.Columns("SpesePers")
    dcE_DiCuiAtt = MyBase.Columns("E_DiCuiAtt")
    dcBarrAmmCompl = MyBase.Columns("BarrAmmCompl")
    dcTipoContratto = MyBase.Columns("TipoContratto")
    dcTipoLavInd = MyBase.Columns("TipoLavInd")
    dcMediaOccPrec = MyBase.Columns("MediaOccPrec")
    dcGiorniInd = MyBase.Columns("GiorniInd")
    dcCosDipNeo = MyBase.Columns("CosDipNeo")
    dcLimDedInd = MyBase.Columns("LimDedInd")
    dcDedTeoSpett = MyBase.Columns("DedTeoSpett")
    dcProvenienza = MyBase.Columns("Provenienza")
    dcCosComplDip = MyBase.Columns("CosComplDip")
    dcDeduzTrasferte = MyBase.Columns("DeduzTrasferte")
    dcFlagDeduzTrasf = MyBase.Columns("FlagDeduzTrasf")
    dcSys_NumArc = MyBase.Columns("Sys_NumArc")
    dcSys_Identity = MyBase.Columns("Sys_Identity")
    dcSys_NumDic = MyBase.Columns("Sys_NumDic")
End Sub


''' <summary>
''' Declares every column in a fixed order, with its type, optional maximum length and nullability,
''' and then adds the primary-key constraint. The order of the Add calls sets each column's ordinal
''' position.
''' </summary>
Private Sub InitClass()
    dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
    ' A string column whose MaxLength is 1 refuses any longer value with an ArgumentException. For
    ' example, "S" is accepted and "SI" is refused.
    dcFLAG.MaxLength = 1
    MyBase.Columns.Add(dcFLAG)

    dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
    ' DatVar holds at most 6 characters and OraVar at most 4. Both are plain strings, so no date
    ' or time format is checked here.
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
    ' The "PK" extended property is a marker that only other code can read. The actual key
    ' enforcement comes from the UniqueConstraint at the end of this method.
    dcChiavePadreDic.ExtendedProperties.Add("PK", True)
    MyBase.Columns.Add(dcChiavePadreDic)

    dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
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

    ' Numeric columns have no default value, so a new row holds DBNull in them until a value is
    ' assigned. What the getters return in that case is decided by the DataRowBase helpers.
    dcSingolo = New DataColumn("Singolo", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcSingolo)

    dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcCalcolo)

    dcCognome = New DataColumn("Cognome", GetType(System.String), Nothing, System.Data.MappingType.Element)
    ' Cognome accepts up to 24 characters and Nome up to 20. A 25-character surname is refused by
    ' the column and is not truncated.
    dcCognome.MaxLength = 24
    MyBase.Columns.Add(dcCognome)

    dcNome = New DataColumn("Nome", GetType(System.String), Nothing, System.Data.MappingType.Element)
    dcNome.MaxLength = 20
    MyBase.Columns.Add(dcNome)

    dcTipo = New DataColumn("Tipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcTipo)

    dcPercentuale = New DataColumn("Percentuale", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcPercentuale)

    ' Ore, GG, GiorniInd, FlagDedSpett and FlagDeduzTrasf are Int16 columns without a value list,
    ' so any value from -32768 to 32767 is accepted.
    dcOre = New DataColumn("Ore", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcOre)

    dcGG = New DataColumn("GG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcGG)

    dcAreaAtti = New DataColumn("AreaAtti", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcAreaAtti)

    dcSoggMinimis = New DataColumn("SoggMinimis", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcSoggMinimis)

    dcApllicaDedBase = New DataColumn("ApllicaDedBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
    dcApllicaDedBase.MaxLength = 1
    MyBase.Columns.Add(dcApllicaDedBase)

    dcFlagDedSpett = New DataColumn("FlagDedSpett", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcFlagDedSpett)

    dcDedSpett = New DataColumn("DedSpett", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcDedSpett)

    dcRetribuzione = New DataColumn("Retribuzione", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcRetribuzione)

    dcContrAssic = New DataColumn("ContrAssic", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcContrAssic)

    dcContrPrev = New DataColumn("ContrPrev", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcContrPrev)

    dcSpeseAppr = New DataColumn("SpeseAppr", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcSpeseAppr)

    dcSpesePers = New DataColumn("SpesePers", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcSpesePers)

    dcE_DiCuiAtt = New DataColumn("E_DiCuiAtt", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcE_DiCuiAtt)

    dcBarrAmmCompl = New DataColumn("BarrAmmCompl", GetType(System.String), Nothing, System.Data.MappingType.Element)
    dcBarrAmmCompl.MaxLength = 1
    MyBase.Columns.Add(dcBarrAmmCompl)

    dcTipoContratto = New DataColumn("TipoContratto", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcTipoContratto)

    dcTipoLavInd = New DataColumn("TipoLavInd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcTipoLavInd)

    dcMediaOccPrec = New DataColumn("MediaOccPrec", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcMediaOccPrec)

    dcGiorniInd = New DataColumn("GiorniInd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcGiorniInd)

    dcCosDipNeo = New DataColumn("CosDipNeo", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcCosDipNeo)

    dcLimDedInd = New DataColumn("LimDedInd", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcLimDedInd)

    dcDedTeoSpett = New DataColumn("DedTeoSpett", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcDedTeoSpett)

    dcProvenienza = New DataColumn("Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcProvenienza)

    dcCosComplDip = New DataColumn("CosComplDip", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcCosComplDip)

    dcDeduzTrasferte = New DataColumn("DeduzTrasferte", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcDeduzTrasferte)

    dcFlagDeduzTrasf = New DataColumn("FlagDeduzTrasf", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    MyBase.Columns.Add(dcFlagDeduzTrasf)

    dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
    ' Sys_NumArc allows at most 3 characters. Because it belongs to the primary key, it cannot be
    ' null in any added row.
    dcSys_NumArc.MaxLength = 3
    MyBase.Columns.Add(dcSys_NumArc)

    dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
    dcSys_Identity.AllowDBNull = False
    ' The seed and step of 1 number new rows 1, 2, 3 and so on within this table instance. A
    ' cloned table continues its own sequence independently.
    dcSys_Identity.AutoIncrement = True
    dcSys_Identity.AutoIncrementSeed = 1
    dcSys_Identity.AutoIncrementStep = 1
    MyBase.Columns.Add(dcSys_Identity)

    dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
    ' Sys_NumDic is non-null and has no default, so it must be assigned before the row is added,
    ' or Rows.Add throws a NoNullAllowedException.
    dcSys_NumDic.AllowDBNull = False
    MyBase.Columns.Add(dcSys_NumDic)

    ' Passing True makes this the table's primary key, which also makes the five columns
    ' non-nullable. For example, two rows with keys ("A001","B01","C01","M001","001") and
    ' ("A001","B01","C01","M001","002") can coexist, but adding a second row with the same five
    ' values throws a ConstraintException.
    MyBase.Constraints.Add(New UniqueConstraint("Uqc750_284", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True))
End Sub
'InitClass


Public ReadOnly Property FLAGColumn As DataColumn
    Get
        Return dcFLAG
    End Get
End Property


Public ReadOnly Property DatVarColumn As DataColumn
    Get
        Return dcDatVar
    End Get
End Property


Public ReadOnly Property OraVarColumn As DataColumn
    Get
        Return dcOraVar
    End Get
End Property


Public ReadOnly Property FlagEditColumn As DataColumn
    Get
        Return dcFlagEdit
    End Get
End Property


Public ReadOnly Property ChiavePadreDicColumn As DataColumn
    Get
        Return dcChiavePadreDic
    End Get
End Property


Public ReadOnly Property ChiavePadreCustomColumn As DataColumn
    Get
        Return dcChiavePadreCustom
    End Get
End Property


Public ReadOnly Property ChiaveCustomColumn As DataColumn
    Get
        Return dcChiaveCustom
    End Get
End Property


Public ReadOnly Property ChiaveMovColumn As DataColumn
    Get
        Return dcChiaveMov
    End Get
End Property


Public ReadOnly Property SingoloColumn As DataColumn
    Get
        Return dcSingolo
    End Get
End Property


Public ReadOnly Property CalcoloColumn As DataColumn
    Get
        Return dcCalcolo
    End Get
End Property


Public ReadOnly Property CognomeColumn As DataColumn
    Get
        Return dcCognome
    End Get
End Property


Public ReadOnly Property NomeColumn As DataColumn
    Get
        Return dcNome
    End Get
End Property


Public ReadOnly Property TipoColumn As DataColumn
    Get
        Return dcTipo
    End Get
End Property


Public ReadOnly Property PercentualeColumn As DataColumn
    Get
        Return dcPercentuale
    End Get
End Property


Public ReadOnly Property OreColumn As DataColumn
    Get
        Return dcOre
    End Get
End Property


Public ReadOnly Property GGColumn As DataColumn
    Get
        Return dcGG
    End Get
End Property


Public ReadOnly Property AreaAttiColumn As DataColumn
    Get
        Return dcAreaAtti
    End Get
End Property


Public ReadOnly Property SoggMinimisColumn As DataColumn
    Get
        Return dcSoggMinimis
    End Get
End Property


Public ReadOnly Property ApllicaDedBaseColumn As DataColumn
    Get
        Return dcApllicaDedBase
    End Get
End Property


Public ReadOnly Property FlagDedSpettColumn As DataColumn
    Get
        Return dcFlagDedSpett
    End Get
End Property


Public ReadOnly Property DedSpettColumn As DataColumn
    Get
        Return dcDedSpett
    End Get
End Property


Public ReadOnly Property RetribuzioneColumn As DataColumn
    Get
        Return dcRetribuzione
    End Get
End Property


Public ReadOnly Property ContrAssicColumn As DataColumn
    Get
        Return dcContrAssic
    End Get
End Property


Public ReadOnly Property ContrPrevColumn As DataColumn
    Get
        Return dcContrPrev
    End Get
End Property


Public ReadOnly Property SpeseApprColumn As DataColumn
    Get
        Return dcSpeseAppr
    End Get
End Property


Public ReadOnly Property SpesePersColumn As DataColumn
    Get
        Return dcSpesePers
    End Get
End Property


Public ReadOnly Property E_DiCuiAttColumn As DataColumn
    Get
        Return dcE_DiCuiAtt
    End Get
End Property


Public ReadOnly Property BarrAmmComplColumn As DataColumn
    Get
        Return dcBarrAmmCompl
    End Get
End Property


Public ReadOnly Property TipoContrattoColumn As DataColumn
    Get
        Return dcTipoContratto
    End Get
End Property


Public ReadOnly Property TipoLavIndColumn As DataColumn
    Get
        Return dcTipoLavInd
    End Get
End Property


Public ReadOnly Property MediaOccPrecColumn As DataColumn
    Get
        Return dcMediaOccPrec
    End Get
End Property


Public ReadOnly Property GiorniIndColumn As DataColumn
    Get
        Return dcGiorniInd
    End Get
End Property


Public ReadOnly Property CosDipNeoColumn As DataColumn
    Get
        Return dcCosDipNeo
    End Get
End Property


Public ReadOnly Property LimDedIndColumn As DataColumn
    Get
        Return dcLimDedInd
    End Get
End Property


Public ReadOnly Property DedTeoSpettColumn As DataColumn
    Get
        Return dcDedTeoSpett
    End Get
End Property


Public ReadOnly Property ProvenienzaColumn As DataColumn
    Get
        Return dcProvenienza
    End Get
End Property


Public ReadOnly Property CosComplDipColumn As DataColumn
    Get
        Return dcCosComplDip
    End Get
End Property


Public ReadOnly Property DeduzTrasferteColumn As DataColumn
    Get
        Return dcDeduzTrasferte
    End Get
End Property


Public ReadOnly Property FlagDeduzTrasfColumn As DataColumn
    Get
        Return dcFlagDeduzTrasf
    End Get
End Property


Public ReadOnly Property Sys_NumArcColumn As DataColumn
    Get
        Return dcSys_NumArc
    End Get
End Property


Public ReadOnly Property Sys_IdentityColumn As DataColumn
    Get
        Return dcSys_Identity
    End Get
End Property


Public ReadOnly Property Sys_NumDicColumn As DataColumn
    Get
        Return dcSys_NumDic
    End Get
End Property


''' <summary>
''' Counts every row in the collection, including rows marked Deleted that are still waiting for
''' AcceptChanges.
''' </summary>
Public ReadOnly Property Count As Integer
    Get
        Return MyBase.Rows.Count
    End Get
End Property


''' <summary>
''' Indexes Rows by position and casts the result to the typed row. An index outside 0 to Count-1
''' throws, and the cast holds because NewRowFromBuilder creates only typed rows.
''' </summary>
Public Default ReadOnly Property Item(ByVal index As Integer) As _750_284Row
    Get
        Return CType(Me.Rows(index),_750_284Row)
    End Get
End Property


''' <summary>
''' Cloning copies the schema and constraints but no rows.
''' </summary>
Public Overrides Function Clone As DataTable
    ' The clone's column fields must be rebound to the clone's own columns; otherwise bridator typed
    ' accessors would use the source table's DataColumn objects.
    Dim dt750_284 As _750_284DataTable = CType(MyBase.Clone, _750_284DataTable)
    dt750_284.InitVars()
    Return dt750_284
End Function


Public Function New_750_284Row() As _750_284Row
    ' The row stays detached until it is passed to Add_750_284Row. Sys_Identity is already
    ' assigned at this point, so a discarded row still uses up bridator number.
    Return CType(MyBase.NewRow(),_750_284Row)
End Function


''' <summary>
''' Rows.Remove takes the row out entirely, which has the same effect as deleting it and accepting
''' the change. The removal therefore never appears in GetChanges, unlike calling Delete on the row.
''' </summary>
Public Sub Remove_750_284Row(ByVal row As _750_284Row)
Me.Rows.Remove(row)
End Sub


''' <summary>
''' Adding the row runs the checks: a duplicate five-column key throws a ConstraintException, and a
''' null key column or a null Sys_NumDic throws a NoNullAllowedException.
''' </summary>
Public Sub Add_750_284Row(ByVal row As _750_284Row)
    MyBase.Rows.Add(row)
End Sub


''' <summary>
''' Enumerates the rows in collection order. Each item is typed as Object and is a _750_284Row at
''' run time.
''' </summary>
Public Function GetEnumerator As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
    Return MyBase.Rows.GetEnumerator
End Function


''' <summary>
''' Called by NewRow and whenever the table creates rows internally, for example when loading or
''' merging. This is what makes every row in the table a _750_284Row.
''' </summary>
Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
    Return New _750_284Row(builder)
End Function


''' <summary>
''' Tells the base class which row type this table uses, so that arrays and other generic row
''' handling agree with NewRowFromBuilder.
''' </summary>
Protected Overrides Function GetRowType As System.Type
    Return GetType(_750_284Row)
End Function


''' <summary>
''' The arguments must follow the key's column order: ChiavePadreDic, ChiavePadreCustom,
''' ChiaveCustom, ChiaveMov, Sys_NumArc. Rows.Find returns Nothing when no row matches, and string
''' comparison follows the table's CaseSensitive setting.
''' </summary>
Public Function FindByKey(ByVal ChiavePadreDic As System.String, ByVal ChiavePadreCustom As System.String, ByVal ChiaveCustom As System.String, ByVal ChiaveMov As System.String, ByVal Sys_NumArc As System.String) As _750_284Row
    Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic,ChiavePadreCustom,ChiaveCustom,ChiaveMov,Sys_NumArc}),_750_284Row)
End Function

End Class 'DataTable

''' <summary>
''' Typed row that exposes each column as a property. Every accessor goes through the DataRowBase
''' helpers GetFieldString, GetFieldDec, GetFieldShort, GetFieldInt and SetField, passing the
''' column's current cell and its name.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()> _
Public Class _750_284Row
Inherits DataRowBase

    ''' <summary>
    ''' Owning typed table cached at construction. Every property reads its column field from here,
    ''' so those fields must already be bound by InitClass or InitVars.
    ''' </summary>
    Private dt750_284 As _750_284DataTable

Friend Sub New(ByVal rb As DataRowBuilder)
    MyBase.New(rb)
    ' Me.Table is already set by the DataRowBuilder, so the cast succeeds because only
    ' _750_284DataTable creates this row type.
    dt750_284 = CType(Me.Table,_750_284DataTable)
End Sub


''' <summary>
''' String properties pass the cell together with the column name to the base helpers. The MaxLength
''' of the column still applies to any value that reaches the cell.
''' </summary>
Public Property FLAG As System.String
    Get
        Dim dc As DataColumn = dt750_284.FLAGColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.FLAGColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.FLAGColumn
        MyBase.SetField(Me(dc), value, dt750_284.FLAGColumn.ColumnName)
    End Set
End Property


Public Property DatVar As System.String
    Get
        Dim dc As DataColumn = dt750_284.DatVarColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.DatVarColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.DatVarColumn
        MyBase.SetField(Me(dc), value, dt750_284.DatVarColumn.ColumnName)
    End Set
End Property


Public Property OraVar As System.String
    Get
        Dim dc As DataColumn = dt750_284.OraVarColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.OraVarColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.OraVarColumn
        MyBase.SetField(Me(dc), value, dt750_284.OraVarColumn.ColumnName)
    End Set
End Property


Public Property FlagEdit As System.String
    Get
        Dim dc As DataColumn = dt750_284.FlagEditColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.FlagEditColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.FlagEditColumn
        MyBase.SetField(Me(dc), value, dt750_284.FlagEditColumn.ColumnName)
    End Set
End Property


''' <summary>
''' ChiavePadreDic and the next three key properties, along with Sys_NumArc, make up the primary
''' key. Changing one of them on an added row is checked against the unique constraint at once.
''' </summary>
Public Property ChiavePadreDic As System.String
    Get
        Dim dc As DataColumn = dt750_284.ChiavePadreDicColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.ChiavePadreDicColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.ChiavePadreDicColumn
        MyBase.SetField(Me(dc), value, dt750_284.ChiavePadreDicColumn.ColumnName)
    End Set
End Property


Public Property ChiavePadreCustom As System.String
    Get
        Dim dc As DataColumn = dt750_284.ChiavePadreCustomColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.ChiavePadreCustomColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.ChiavePadreCustomColumn
        MyBase.SetField(Me(dc), value, dt750_284.ChiavePadreCustomColumn.ColumnName)
    End Set
End Property


Public Property ChiaveCustom As System.String
    Get
        Dim dc As DataColumn = dt750_284.ChiaveCustomColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.ChiaveCustomColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.ChiaveCustomColumn
        MyBase.SetField(Me(dc), value, dt750_284.ChiaveCustomColumn.ColumnName)
    End Set
End Property


Public Property ChiaveMov As System.String
    Get
        Dim dc As DataColumn = dt750_284.ChiaveMovColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.ChiaveMovColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.ChiaveMovColumn
        MyBase.SetField(Me(dc), value, dt750_284.ChiaveMovColumn.ColumnName)
    End Set
End Property


''' <summary>
''' The plain getter always passes False as the last argument of GetFieldDec. The overload with
''' bolNegative lets the caller choose that argument.
''' </summary>
Public Property Singolo As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.SingoloColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.SingoloColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.SingoloColumn
        MyBase.SetField(Me(dc), value, dt750_284.SingoloColumn.ColumnName)
    End Set
End Property


''' <summary>
''' This read-only overload returns the same cell as Singolo, but passes the caller's bolNegative
''' through to GetFieldDec instead of the fixed False.
''' </summary>
Public ReadOnly Property Singolo(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.SingoloColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.SingoloColumn.ColumnName, bolNegative)
    End Get
End Property


''' <summary>
''' Calcolo accepts only 0 or 1 through this setter. Any other value is reported and left unstored.
''' </summary>
Public Property Calcolo As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.CalcoloColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.CalcoloColumn.ColumnName)
End Get
    Set

' The check searches for value.ToString inside the list text "0|1". An Int16 never prints a "|",
' so only the listed single digits pass. For example, 1 gives "1" and is stored, while 2 or 10 is
' refused.
If Not ("0" & "|" & "1").Contains(value.ToString) Then
	' A refused value shows a modal message box that blocks until it is closed. The property then
	' exits without raising an exception, so the caller sees the old value still in place.
	MsgBox(string.format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_284", value.ToString))
	Exit Property
End If
Dim dc As DataColumn = dt750_284.CalcoloColumn
MyBase.SetField(Me(dc), value, dt750_284.CalcoloColumn.ColumnName)
End Set
End Property


Public Property Cognome As System.String
    Get
        Dim dc As DataColumn = dt750_284.CognomeColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.CognomeColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.CognomeColumn
        MyBase.SetField(Me(dc), value, dt750_284.CognomeColumn.ColumnName)
    End Set
End Property


Public Property Nome As System.String
    Get
        Dim dc As DataColumn = dt750_284.NomeColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.NomeColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.NomeColumn
        MyBase.SetField(Me(dc), value, dt750_284.NomeColumn.ColumnName)
    End Set
End Property


''' <summary>
''' Tipo allows 0, 1 or 2. For example, setting 3 shows the message and keeps the previous value.
''' </summary>
Public Property Tipo As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.TipoColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.TipoColumn.ColumnName)
End Get
    Set

' "0|1|2" contains no two-digit substring, so a value such as 12 is refused.
If Not ("0" & "|" & "1" & "|" & "2").Contains(value.ToString) Then
	MsgBox(string.format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Tipo della tabella 750_284", value.ToString))
	Exit Property
End If
Dim dc As DataColumn = dt750_284.TipoColumn
MyBase.SetField(Me(dc), value, dt750_284.TipoColumn.ColumnName)
End Set
End Property


Public Property Percentuale As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.PercentualeColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.PercentualeColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.PercentualeColumn
        MyBase.SetField(Me(dc), value, dt750_284.PercentualeColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property Percentuale(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.PercentualeColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.PercentualeColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property Ore As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.OreColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.OreColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.OreColumn
        MyBase.SetField(Me(dc), value, dt750_284.OreColumn.ColumnName)
    End Set
End Property


Public Property GG As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.GGColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.GGColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.GGColumn
        MyBase.SetField(Me(dc), value, dt750_284.GGColumn.ColumnName)
    End Set
End Property


''' <summary>
''' AreaAtti allows the five values 0 to 4, checked the same way against the list text.
''' </summary>
Public Property AreaAtti As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.AreaAttiColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.AreaAttiColumn.ColumnName)
End Get
    Set

If Not ("0" & "|" & "1" & "|" & "2" & "|" & "3" & "|" & "4").Contains(value.ToString) Then
	MsgBox(string.format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna AreaAtti della tabella 750_284", value.ToString))
	Exit Property
End If
Dim dc As DataColumn = dt750_284.AreaAttiColumn
MyBase.SetField(Me(dc), value, dt750_284.AreaAttiColumn.ColumnName)
End Set
End Property


Public Property SoggMinimis As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.SoggMinimisColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.SoggMinimisColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.SoggMinimisColumn
        MyBase.SetField(Me(dc), value, dt750_284.SoggMinimisColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property SoggMinimis(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.SoggMinimisColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.SoggMinimisColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property ApllicaDedBase As System.String
    Get
        Dim dc As DataColumn = dt750_284.ApllicaDedBaseColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.ApllicaDedBaseColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.ApllicaDedBaseColumn
        MyBase.SetField(Me(dc), value, dt750_284.ApllicaDedBaseColumn.ColumnName)
    End Set
End Property


Public Property FlagDedSpett As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.FlagDedSpettColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.FlagDedSpettColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.FlagDedSpettColumn
        MyBase.SetField(Me(dc), value, dt750_284.FlagDedSpettColumn.ColumnName)
    End Set
End Property


Public Property DedSpett As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.DedSpettColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.DedSpettColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.DedSpettColumn
        MyBase.SetField(Me(dc), value, dt750_284.DedSpettColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property DedSpett(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.DedSpettColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.DedSpettColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property Retribuzione As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.RetribuzioneColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.RetribuzioneColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.RetribuzioneColumn
        MyBase.SetField(Me(dc), value, dt750_284.RetribuzioneColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property Retribuzione(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.RetribuzioneColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.RetribuzioneColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property ContrAssic As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.ContrAssicColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.ContrAssicColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.ContrAssicColumn
        MyBase.SetField(Me(dc), value, dt750_284.ContrAssicColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property ContrAssic(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.ContrAssicColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.ContrAssicColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property ContrPrev As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.ContrPrevColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.ContrPrevColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.ContrPrevColumn
        MyBase.SetField(Me(dc), value, dt750_284.ContrPrevColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property ContrPrev(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.ContrPrevColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.ContrPrevColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property SpeseAppr As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.SpeseApprColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.SpeseApprColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.SpeseApprColumn
        MyBase.SetField(Me(dc), value, dt750_284.SpeseApprColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property SpeseAppr(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.SpeseApprColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.SpeseApprColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property SpesePers As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.SpesePersColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.SpesePersColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.SpesePersColumn
        MyBase.SetField(Me(dc), value, dt750_284.SpesePersColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property SpesePers(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.SpesePersColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.SpesePersColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property E_DiCuiAtt As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.E_DiCuiAttColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.E_DiCuiAttColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.E_DiCuiAttColumn
        MyBase.SetField(Me(dc), value, dt750_284.E_DiCuiAttColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property E_DiCuiAtt(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.E_DiCuiAttColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.E_DiCuiAttColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property BarrAmmCompl As System.String
    Get
        Dim dc As DataColumn = dt750_284.BarrAmmComplColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.BarrAmmComplColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.BarrAmmComplColumn
        MyBase.SetField(Me(dc), value, dt750_284.BarrAmmComplColumn.ColumnName)
    End Set
End Property


''' <summary>
''' TipoContratto allows only 0 or 1.
''' </summary>
Public Property TipoContratto As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.TipoContrattoColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.TipoContrattoColumn.ColumnName)
End Get
    Set

If Not ("0" & "|" & "1").Contains(value.ToString) Then
	MsgBox(string.format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoContratto della tabella 750_284", value.ToString))
	Exit Property
End If
Dim dc As DataColumn = dt750_284.TipoContrattoColumn
MyBase.SetField(Me(dc), value, dt750_284.TipoContrattoColumn.ColumnName)
End Set
End Property


''' <summary>
''' TipoLavInd allows the four values 0 to 3.
''' </summary>
Public Property TipoLavInd As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.TipoLavIndColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.TipoLavIndColumn.ColumnName)
End Get
    Set

If Not ("0" & "|" & "1" & "|" & "2" & "|" & "3").Contains(value.ToString) Then
	MsgBox(string.format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoLavInd della tabella 750_284", value.ToString))
	Exit Property
End If
Dim dc As DataColumn = dt750_284.TipoLavIndColumn
MyBase.SetField(Me(dc), value, dt750_284.TipoLavIndColumn.ColumnName)
End Set
End Property


Public Property MediaOccPrec As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.MediaOccPrecColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.MediaOccPrecColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.MediaOccPrecColumn
        MyBase.SetField(Me(dc), value, dt750_284.MediaOccPrecColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property MediaOccPrec(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.MediaOccPrecColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.MediaOccPrecColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property GiorniInd As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.GiorniIndColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.GiorniIndColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.GiorniIndColumn
        MyBase.SetField(Me(dc), value, dt750_284.GiorniIndColumn.ColumnName)
    End Set
End Property


Public Property CosDipNeo As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.CosDipNeoColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.CosDipNeoColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.CosDipNeoColumn
        MyBase.SetField(Me(dc), value, dt750_284.CosDipNeoColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property CosDipNeo(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.CosDipNeoColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.CosDipNeoColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property LimDedInd As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.LimDedIndColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.LimDedIndColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.LimDedIndColumn
        MyBase.SetField(Me(dc), value, dt750_284.LimDedIndColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property LimDedInd(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.LimDedIndColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.LimDedIndColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property DedTeoSpett As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.DedTeoSpettColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.DedTeoSpettColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.DedTeoSpettColumn
        MyBase.SetField(Me(dc), value, dt750_284.DedTeoSpettColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property DedTeoSpett(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.DedTeoSpettColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.DedTeoSpettColumn.ColumnName, bolNegative)
    End Get
End Property


''' <summary>
''' Provenienza allows 0 to 3, the same list as TipoLavInd.
''' </summary>
Public Property Provenienza As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.ProvenienzaColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.ProvenienzaColumn.ColumnName)
End Get
    Set

If Not ("0" & "|" & "1" & "|" & "2" & "|" & "3").Contains(value.ToString) Then
	MsgBox(string.format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_284", value.ToString))
	Exit Property
End If
Dim dc As DataColumn = dt750_284.ProvenienzaColumn
MyBase.SetField(Me(dc), value, dt750_284.ProvenienzaColumn.ColumnName)
End Set
End Property


Public Property CosComplDip As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.CosComplDipColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.CosComplDipColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.CosComplDipColumn
        MyBase.SetField(Me(dc), value, dt750_284.CosComplDipColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property CosComplDip(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.CosComplDipColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.CosComplDipColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property DeduzTrasferte As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.DeduzTrasferteColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.DeduzTrasferteColumn.ColumnName, False)
End Get
    Set
        Dim dc As DataColumn = dt750_284.DeduzTrasferteColumn
        MyBase.SetField(Me(dc), value, dt750_284.DeduzTrasferteColumn.ColumnName)
    End Set
End Property


Public ReadOnly Property DeduzTrasferte(ByVal bolNegative As Boolean) As System.Decimal
    Get
        Dim dc As DataColumn = dt750_284.DeduzTrasferteColumn
        Return MyBase.GetFieldDec(Me(dc), dt750_284.DeduzTrasferteColumn.ColumnName, bolNegative)
    End Get
End Property


Public Property FlagDeduzTrasf As System.Int16
    Get
        Dim dc As DataColumn = dt750_284.FlagDeduzTrasfColumn
        Return MyBase.GetFieldShort(Me(dc), dt750_284.FlagDeduzTrasfColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.FlagDeduzTrasfColumn
        MyBase.SetField(Me(dc), value, dt750_284.FlagDeduzTrasfColumn.ColumnName)
    End Set
End Property


''' <summary>
''' Sys_NumArc is the fifth key column and is limited to 3 characters, so a longer value is refused
''' before it reaches the constraint check.
''' </summary>
Public Property Sys_NumArc As System.String
    Get
        Dim dc As DataColumn = dt750_284.Sys_NumArcColumn
        Return MyBase.GetFieldString(Me(dc), dt750_284.Sys_NumArcColumn.ColumnName)
End Get
    Set
        Dim dc As DataColumn = dt750_284.Sys_NumArcColumn
        MyBase.SetField(Me(dc), value, dt750_284.Sys_NumArcColumn.ColumnName)
    End Set
End Property


''' <summary>
''' Setting Sys_Identity replaces the number the auto-increment assigned, and the table's counter
''' does not move back to match it.
''' </summary>
Public Property Sys_Identity As System.Int32
    Get
        Dim dc As DataColumn = dt750_284.Sys_IdentityColumn
        Return MyBase.GetFieldInt(Me(dc), dt750_284.Sys_IdentityColumn.ColumnName)
    End Get
    Set
        Dim dc As DataColumn = dt750_284.Sys_IdentityColumn
        MyBase.SetField(Me(dc), value, dt750_284.Sys_IdentityColumn.ColumnName)
    End Set
End Property


''' <summary>
''' Sys_NumDic must be assigned before the row is added, because the column is non-null and has no
''' default value.
''' </summary>
Public Property Sys_NumDic As System.Int32
    Get
        Dim dc As DataColumn = dt750_284.Sys_NumDicColumn
        Return MyBase.GetFieldInt(Me(dc), dt750_284.Sys_NumDicColumn.ColumnName)
    End Get
    Set
        Dim dc As DataColumn = dt750_284.Sys_NumDicColumn
        MyBase.SetField(Me(dc), value, dt750_284.Sys_NumDicColumn.ColumnName)
    End Set
End Property

End Class 'Row

End Class
