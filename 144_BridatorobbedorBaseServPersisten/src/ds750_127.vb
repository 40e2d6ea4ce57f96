' Defines a typed DataSet that holds one table named "750_127", the typed table with 33 columns
' and a five-column unique key, and a typed row class whose properties read and write each column.
' A set is built either fresh, where InitClass creates the table and columns in code, or from
' serialization, where the table comes from the XML schema stored in the SerializationInfo and the
' column fields are bound by name afterwards. Each construction path ends with the column fields
' set, because every row property reaches its column through the owning table's column properties.
' Clone on both the set and the table rebinds these fields on the copy. Two Int16 setters refuse
' values outside a short list by showing a message box instead of storing them.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_127
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    ''' <summary>
    ''' Typed handle on the table stored under "750_127" in Tables. InitClass or InitVars sets it,
    ''' and it stays Nothing until one of them runs, or when a deserialized schema held no such
    ''' table.
    ''' </summary>
    Private dt750_127 As _750_127DataTable
    
    ''' <summary>
    ''' Builds the data set with bridator single table, columns and key already in place.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' InitClass both creates the table and assigns dt750_127, so the _750_127 property can be
        ' used straight after construction without a separate InitVars call.
        Me.InitClass
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor. It rebuilds the schema first and only then lets
    ''' GetSerializationData load the serialized contents, because data can only be read into
    ''' columns that already exist.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New
        ' The schema travels as an XML string under the key "XmlSchema". The Nothing test below
        ' chooses between the schema-driven path and the plain InitClass path.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet
            ' Parsing into a throwaway DataSet lets the code take the table, the name and the
            ' constraint setting from the schema without touching this instance yet.
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_127")) Is Nothing) Then
                ' The typed table constructor that takes a DataTable copies only its name, so the
                ' typed table is added here with no columns and no key; the Merge below supplies
                ' them.
                Me.Tables.Add(New _750_127DataTable(ds.Tables("750_127")))
            End If
            ' The set name also comes from the schema, so a deserialized set keeps the name it was
            ' saved under rather than "ds750_127".
            Me.DataSetName = ds.DataSetName
            ' Taken from the schema instead of the True that InitClass uses, so a deserialized set
            ' keeps the constraint enforcement it was saved with.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add makes Merge add the schema's columns and constraints to the
            ' typed table it matches by name, and add any other tables as plain DataTables.
            ' Passing False for preserveChanges has no effect here, because the source holds
            ' schema only and no rows.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Must follow Merge. InitVars looks columns up by name, and before the merge the typed
            ' table has none, so every column field would stay Nothing and the row properties
            ' would fail.
            Me.InitVars
        Else
            ' No schema was stored, so the table and columns are built from code exactly as the
            ' parameterless constructor builds them.
            Me.InitClass
        End If
        ' DataSet's own loader reads the serialized data into the tables prepared above.
        Me.GetSerializationData(info, context)
    End Sub
    
    ''' <summary>
    ''' Rebinds dt750_127 to whatever table is currently stored under "750_127", then has that table
    ''' bind its column fields. If the name is missing, the field becomes Nothing and the second
    ''' step is skipped. If a table of another type is stored under that name, the CType throws.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_127 = CType(Me.Tables("750_127"), _750_127DataTable)
        If (Not (Me.dt750_127) Is Nothing) Then
            Me.dt750_127.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Builds the schema from code. It names the set, turns constraint enforcement on, and creates
    ''' and adds the single typed table, whose own constructor adds the columns and the key.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_127"
        ' With enforcement on, the table's unique key is checked as rows are added or changed. A
        ' second row with the same five key values raises a ConstraintException.
        Me.EnforceConstraints = true
        ' The table is fully built by its constructor before it is added, so its columns and key
        ' already exist when it joins Tables.
        Me.dt750_127 = New _750_127DataTable
        Me.Tables.Add(Me.dt750_127)
    End Sub
    
    ''' <summary>
    ''' Returning False keeps the Tables collection from being persisted as a property value. The
    ''' constructors rebuild the tables themselves, either from code or from the stored schema.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' The same applies to Relations. This set defines no relations of its own.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Linear scan over Tables that returns the first table whose runtime type equals objtype.
    ''' Example: GetType(_750_127DataTable) returns the table exposed by _750_127, and any type that
    ''' no table has yields Nothing.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        For Each generatedTable As DataTable In Me.Tables
            ' Object.Equals on two Type objects matches only the exact runtime type. Passing
            ' GetType(DataTable) or a base type therefore returns Nothing, even though the typed
            ' table derives from both.
            If Object.Equals(generatedTable.GetType,objtype) Then
                ' The cast throws InvalidCastException when the matched table's type does not
                ' derive from DataTableBase.
                Return CType(generatedTable,Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_127() As _750_127DataTable
        Get
            Return Me.dt750_127
        End Get
    End Property
    
    ''' <summary>
    ''' MyBase.Clone copies the schema but no data into a new ds750_127. InitVars then points the
    ''' copy's field and column fields at the tables the copy actually holds.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_127 = CType(MyBase.Clone,ds750_127)
        cln.InitVars
        Return cln
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_127DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field holds one DataColumn of this table. InitClass assigns them when the
        ''' columns are built in code, InitVars assigns them when the columns arrived some other
        ''' way, and the row properties read them through the public Column properties.
        ''' </summary>
        Private dcFLAG As DataColumn
        
        Private dcDatVar As DataColumn
        
        Private dcOraVar As DataColumn
        
        Private dcFlagEdit As DataColumn
        
        Private dcChiavePadreDic As DataColumn
        
        Private dcChiavePadreCustom As DataColumn
        
        Private dcChiaveCustom As DataColumn
        
        Private dcChiaveMov As DataColumn
        
        Private dcCalcolo As DataColumn
        
        Private dcDenomDip As DataColumn
        
        Private dcCostotrasf As DataColumn
        
        Private dcDatPart As DataColumn
        
        Private dcDatArr As DataColumn
        
        Private dcNumGG As DataColumn
        
        Private dcEstremiDoc As DataColumn
        
        Private dcCodComDest As DataColumn
        
        Private dcComDest As DataColumn
        
        Private dcProDest As DataColumn
        
        Private dcCapDest As DataColumn
        
        Private dcIndDest As DataColumn
        
        Private dcTipo As DataColumn
        
        Private dcRimbAll As DataColumn
        
        Private dcRimbVitto As DataColumn
        
        Private dcContB9CE As DataColumn
        
        Private dcContDivB9CE As DataColumn
        
        Private dcNumGGIta As DataColumn
        
        Private dcNumGGEst As DataColumn
        
        Private dcSpeTrasCorr As DataColumn
        
        Private dcTotCostiTras As DataColumn
        
        Private dcDedTrasferte As DataColumn
        
        Private dcSys_NumArc As DataColumn
        
        Private dcSys_Identity As DataColumn
        
        Private dcSys_NumDic As DataColumn
        
        ''' <summary>
        ''' Builds the table from code. The name "750_127" must stay equal to the name the data set
        ''' and its InitVars look up, or the typed field would never be found.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_127")
            Me.InitClass
            ' These five base properties get the same values in both constructors, so a change to
            ' one constructor must be repeated in the other.
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        ''' <summary>
        ''' Copies only the given table's name. No columns or key are created here, so the caller
        ''' must bring the columns in, as the deserialization path does through Merge, and then call
        ''' InitVars.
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
        ''' Binds each column field by name. A name missing from Columns leaves bridator field Nothing
        ''' without an error. This must run again whenever the column set is rebuilt, as after
        ''' deserialization or cloning.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcCalcolo = MyBase.Columns("Calcolo")
            Me.dcDenomDip = MyBase.Columns("DenomDip")
            Me.dcCostotrasf = MyBase.Columns("Costotrasf")
            Me.dcDatPart = MyBase.Columns("DatPart")
            Me.dcDatArr = MyBase.Columns("DatArr")
            Me.dcNumGG = MyBase.Columns("NumGG")
            Me.dcEstremiDoc = MyBase.Columns("EstremiDoc")
            Me.dcCodComDest = MyBase.Columns("CodComDest")
            Me.dcComDest = MyBase.Columns("ComDest")
            Me.dcProDest = MyBase.Columns("ProDest")
            Me.dcCapDest = MyBase.Columns("CapDest")
            Me.dcIndDest = MyBase.Columns("IndDest")
            Me.dcTipo = MyBase.Columns("Tipo")
            Me.dcRimbAll = MyBase.Columns("RimbAll")
            Me.dcRimbVitto = MyBase.Columns("RimbVitto")
            Me.dcContB9CE = MyBase.Columns("ContB9CE")
            Me.dcContDivB9CE = MyBase.Columns("ContDivB9CE")
            Me.dcNumGGIta = MyBase.Columns("NumGGIta")
            Me.dcNumGGEst = MyBase.Columns("NumGGEst")
            Me.dcSpeTrasCorr = MyBase.Columns("SpeTrasCorr")
            Me.dcTotCostiTras = MyBase.Columns("TotCostiTras")
            Me.dcDedTrasferte = MyBase.Columns("DedTrasferte")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
        ''' <summary>
        ''' Creates the columns in the order they will appear in Columns, then the composite key.
        ''' String columns get a MaxLength that DataColumn checks on assignment: FLAG allows one
        ''' character, so storing "AB" throws an ArgumentException.
        ''' </summary>
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            ' The "PK" extended property is metadata stored on the column for other code to read;
            ' it does not make a key by itself. The four Chiave columns carry it, while Sys_NumArc
            ' joins the key below without it.
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
            Me.dcChiaveMov.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveMov)
            ' Calcolo and Tipo are plain Int16 columns. The lists their row setters check are not
            ' on the column, so a value written through the row's indexer or by a load is stored
            ' without that check.
            Me.dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcolo)
            Me.dcDenomDip = New DataColumn("DenomDip", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDenomDip.MaxLength = 60
            MyBase.Columns.Add(Me.dcDenomDip)
            ' Costotrasf and the three later Int64 columns are read through GetFieldlong, and each
            ' row property has an overload that exposes that method's extra flag.
            Me.dcCostotrasf = New DataColumn("Costotrasf", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCostotrasf)
            Me.dcDatPart = New DataColumn("DatPart", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatPart.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatPart)
            Me.dcDatArr = New DataColumn("DatArr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatArr.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatArr)
            Me.dcNumGG = New DataColumn("NumGG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNumGG)
            Me.dcEstremiDoc = New DataColumn("EstremiDoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcEstremiDoc.MaxLength = 10
            MyBase.Columns.Add(Me.dcEstremiDoc)
            Me.dcCodComDest = New DataColumn("CodComDest", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComDest.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComDest)
            Me.dcComDest = New DataColumn("ComDest", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComDest.MaxLength = 28
            MyBase.Columns.Add(Me.dcComDest)
            Me.dcProDest = New DataColumn("ProDest", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProDest.MaxLength = 2
            MyBase.Columns.Add(Me.dcProDest)
            Me.dcCapDest = New DataColumn("CapDest", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCapDest.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapDest)
            Me.dcIndDest = New DataColumn("IndDest", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcIndDest.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndDest)
            Me.dcTipo = New DataColumn("Tipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipo)
            Me.dcRimbAll = New DataColumn("RimbAll", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRimbAll.MaxLength = 1
            MyBase.Columns.Add(Me.dcRimbAll)
            Me.dcRimbVitto = New DataColumn("RimbVitto", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRimbVitto.MaxLength = 1
            MyBase.Columns.Add(Me.dcRimbVitto)
            Me.dcContB9CE = New DataColumn("ContB9CE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcContB9CE.MaxLength = 1
            MyBase.Columns.Add(Me.dcContB9CE)
            Me.dcContDivB9CE = New DataColumn("ContDivB9CE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcContDivB9CE.MaxLength = 1
            MyBase.Columns.Add(Me.dcContDivB9CE)
            Me.dcNumGGIta = New DataColumn("NumGGIta", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNumGGIta)
            Me.dcNumGGEst = New DataColumn("NumGGEst", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNumGGEst)
            Me.dcSpeTrasCorr = New DataColumn("SpeTrasCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSpeTrasCorr)
            Me.dcTotCostiTras = New DataColumn("TotCostiTras", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotCostiTras)
            Me.dcDedTrasferte = New DataColumn("DedTrasferte", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDedTrasferte)
            ' Sys_NumArc is a three-character string and the last part of the key, so key lookups
            ' compare it as text: "1" and "001" are different keys.
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' Sys_Identity numbers new rows itself. With seed 1 and step 1, the first row created
            ' gets 1, the next gets 2, and so on, so AllowDBNull False is met without the caller
            ' setting a value.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic has no default and must not be null, so it has to be set before the row
            ' is added, or Rows.Add raises a NoNullAllowedException.
            Me.dcSys_NumDic.AllowDBNull = false
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' In VB the 4 is the upper index, so the array holds five columns. This order is the
            ' order FindByKey must pass bridator values in.
            Dim pk(4) As DataColumn
            pk(0) = Me.dcChiavePadreDic
            pk(1) = Me.dcChiavePadreCustom
            pk(2) = Me.dcChiaveCustom
            pk(3) = Me.dcChiaveMov
            pk(4) = Me.dcSys_NumArc
            ' Passing True makes this unique constraint the table's primary key. That is what lets
            ' Rows.Find in FindByKey search on these five columns, and it also keeps them from
            ' holding DBNull.
            Dim Constraint As UniqueConstraint = New UniqueConstraint("Uqc750_127", pk, True)
            MyBase.Constraints.Add(Constraint)
        End Sub
        
        ''' <summary>
        ''' The Column properties return the bound fields. Each returns Nothing until InitClass or
        ''' InitVars has set it, and every row property depends on them.
        ''' </summary>
        Public ReadOnly Property FLAGColumn As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property DatVarColumn As DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn As DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreDicColumn As DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreCustomColumn As DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        Public ReadOnly Property ChiaveMovColumn As DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property
        
        Public ReadOnly Property CalcoloColumn As DataColumn
            Get
                Return Me.dcCalcolo
            End Get
        End Property
        
        Public ReadOnly Property DenomDipColumn As DataColumn
            Get
                Return Me.dcDenomDip
            End Get
        End Property
        
        Public ReadOnly Property CostotrasfColumn As DataColumn
            Get
                Return Me.dcCostotrasf
            End Get
        End Property
        
        Public ReadOnly Property DatPartColumn As DataColumn
            Get
                Return Me.dcDatPart
            End Get
        End Property
        
        Public ReadOnly Property DatArrColumn As DataColumn
            Get
                Return Me.dcDatArr
            End Get
        End Property
        
        Public ReadOnly Property NumGGColumn As DataColumn
            Get
                Return Me.dcNumGG
            End Get
        End Property
        
        Public ReadOnly Property EstremiDocColumn As DataColumn
            Get
                Return Me.dcEstremiDoc
            End Get
        End Property
        
        Public ReadOnly Property CodComDestColumn As DataColumn
            Get
                Return Me.dcCodComDest
            End Get
        End Property
        
        Public ReadOnly Property ComDestColumn As DataColumn
            Get
                Return Me.dcComDest
            End Get
        End Property
        
        Public ReadOnly Property ProDestColumn As DataColumn
            Get
                Return Me.dcProDest
            End Get
        End Property
        
        Public ReadOnly Property CapDestColumn As DataColumn
            Get
                Return Me.dcCapDest
            End Get
        End Property
        
        Public ReadOnly Property IndDestColumn As DataColumn
            Get
                Return Me.dcIndDest
            End Get
        End Property
        
        Public ReadOnly Property TipoColumn As DataColumn
            Get
                Return Me.dcTipo
            End Get
        End Property
        
        Public ReadOnly Property RimbAllColumn As DataColumn
            Get
                Return Me.dcRimbAll
            End Get
        End Property
        
        Public ReadOnly Property RimbVittoColumn As DataColumn
            Get
                Return Me.dcRimbVitto
            End Get
        End Property
        
        Public ReadOnly Property ContB9CEColumn As DataColumn
            Get
                Return Me.dcContB9CE
            End Get
        End Property
        
        Public ReadOnly Property ContDivB9CEColumn As DataColumn
            Get
                Return Me.dcContDivB9CE
            End Get
        End Property
        
        Public ReadOnly Property NumGGItaColumn As DataColumn
            Get
                Return Me.dcNumGGIta
            End Get
        End Property
        
        Public ReadOnly Property NumGGEstColumn As DataColumn
            Get
                Return Me.dcNumGGEst
            End Get
        End Property
        
        Public ReadOnly Property SpeTrasCorrColumn As DataColumn
            Get
                Return Me.dcSpeTrasCorr
            End Get
        End Property
        
        Public ReadOnly Property TotCostiTrasColumn As DataColumn
            Get
                Return Me.dcTotCostiTras
            End Get
        End Property
        
        Public ReadOnly Property DedTrasferteColumn As DataColumn
            Get
                Return Me.dcDedTrasferte
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumArcColumn As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumDicColumn As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
        
        ''' <summary>
        ''' Overloads hides the base Count with the number of entries in Rows. That number includes
        ''' rows marked Deleted whose changes have not yet been accepted.
        ''' </summary>
        Public Overloads ReadOnly Property Count As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Default indexer over Rows, so table(0) is the first row already cast to _750_127Row. An
        ''' index outside 0 to Count - 1 throws from the Rows collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_127Row
            Get
                Return CType(Me.Rows(index),_750_127Row)
            End Get
        End Property
        
        ''' <summary>
        ''' Clone copies columns and constraints but no rows. InitVars then binds the copy's column
        ''' fields to the copy's own columns, so rows of the copy read the right objects.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_127DataTable = CType(MyBase.Clone,_750_127DataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the result is a _750_127Row. It is detached,
        ''' already has its Sys_Identity number, and joins the table only through Add_750_127Row.
        ''' </summary>
        Public Function New_750_127Row() As _750_127Row
            Return CType(Me.NewRow,_750_127Row)
        End Function
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table outright instead of marking it Deleted, so no
        ''' pending delete is left for later change tracking.
        ''' </summary>
        Public Sub Remove_750_127Row(ByVal row As _750_127Row)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Adding checks MaxLength, the null rules and the five-column key. A row that belongs to
        ''' another table is refused with an exception.
        ''' </summary>
        Public Sub Add_750_127Row(ByVal row As _750_127Row)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Enumerates Rows, so For Each over the table yields each _750_127Row typed as Object.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Row factory that the DataTable calls for the rows it creates, including rows made while
        ''' loading or merging, so rows in this table are _750_127Row instances.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_127Row(builder)
        End Function
        
        ''' <summary>
        ''' Tells the DataTable which row type to use when it builds typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_127Row)
        End Function
        
        ''' <summary>
        ''' Key values must be passed in the constraint's column order. Example: FindByKey("A001",
        ''' "X01", "Y01", "M001", "001") searches for exactly those five values and returns the
        ''' matching row, or Nothing when none matches. If the table has no primary key, Rows.Find
        ''' throws.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As System.String, ByVal ChiavePadreCustom As System.String, ByVal ChiaveCustom As System.String, ByVal ChiaveMov As System.String, ByVal Sys_NumArc As System.String) As _750_127Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}),_750_127Row)
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_127Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Owning table, assigned once in the constructor. It is private and never reassigned, so
        ''' it stays fixed for the life of the row.
        ''' </summary>
        Private dt750_127 As _750_127DataTable
        
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning typed table, and every property below reads bridator column objects
            ' through it. The table's InitVars must have run before any field is accessed.
            Me.dt750_127 = CType(Me.Table,_750_127DataTable)
        End Sub
        
        ''' <summary>
        ''' Each getter passes the current cell value and the column name to the base helper for its
        ''' type. The column is fetched through dt750_127 on every call, so a Nothing column field
        ''' on an unbound table makes the property fail.
        ''' </summary>
        Public Property FLAG As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.FLAGColumn), Me.dt750_127.FLAGColumn.ColumnName)
            End Get
            Set
                ' Each setter passes the current cell value, the new value and the column name to
                ' SetField, which performs the write.
                Me.SetField(Me(Me.dt750_127.FLAGColumn), value, Me.dt750_127.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.DatVarColumn), Me.dt750_127.DatVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.DatVarColumn), value, Me.dt750_127.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.OraVarColumn), Me.dt750_127.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.OraVarColumn), value, Me.dt750_127.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.FlagEditColumn), Me.dt750_127.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.FlagEditColumn), value, Me.dt750_127.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadreDic As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.ChiavePadreDicColumn), Me.dt750_127.ChiavePadreDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.ChiavePadreDicColumn), value, Me.dt750_127.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadreCustom As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.ChiavePadreCustomColumn), Me.dt750_127.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.ChiavePadreCustomColumn), value, Me.dt750_127.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.ChiaveCustomColumn), Me.dt750_127.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.ChiaveCustomColumn), value, Me.dt750_127.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveMov As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.ChiaveMovColumn), Me.dt750_127.ChiaveMovColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.ChiaveMovColumn), value, Me.dt750_127.ChiaveMovColumn.ColumnName)
            End Set
        End Property
        
        Public Property Calcolo As System.Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_127.CalcoloColumn), Me.dt750_127.CalcoloColumn.ColumnName)
            End Get
            Set
                ' The check is a substring test on "0|1". An Int16 never prints a "|", so only 0
                ' and 1 get through, and values like -1 or 10 are refused. A refused value shows a
                ' message box and returns: the column keeps bridator previous value and the caller gets
                ' no exception.
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_127",value.ToString()))
                    Return
                End If
                ' Reached only with 0 or 1; any other value returned earlier without touching the
                ' row.
                Me.SetField(Me(Me.dt750_127.CalcoloColumn), value, Me.dt750_127.CalcoloColumn.ColumnName)
            End Set
        End Property
        
        Public Property DenomDip As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.DenomDipColumn), Me.dt750_127.DenomDipColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.DenomDipColumn), value, Me.dt750_127.DenomDipColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Int64 getters call GetFieldlong with the last flag fixed at False. The overload below
        ''' passes the caller's flag instead.
        ''' </summary>
        Public Property Costotrasf As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_127.CostotrasfColumn), Me.dt750_127.CostotrasfColumn.ColumnName,  _
                        FALSE)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.CostotrasfColumn), value, Me.dt750_127.CostotrasfColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only overload that forwards bolNegative unchanged to GetFieldlong. Called with
        ''' False, it returns the same value as the plain Costotrasf property.
        ''' </summary>
        Public ReadOnly Property Costotrasf(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_127.CostotrasfColumn), Me.dt750_127.CostotrasfColumn.ColumnName,  _
                        bolNegative)
            End Get
        End Property
        
        Public Property DatPart As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.DatPartColumn), Me.dt750_127.DatPartColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.DatPartColumn), value, Me.dt750_127.DatPartColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatArr As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.DatArrColumn), Me.dt750_127.DatArrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.DatArrColumn), value, Me.dt750_127.DatArrColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' NumGG, NumGGIta and NumGGEst have no setter guard, unlike Calcolo and Tipo, so any Int16
        ''' reaches SetField.
        ''' </summary>
        Public Property NumGG As System.Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_127.NumGGColumn), Me.dt750_127.NumGGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.NumGGColumn), value, Me.dt750_127.NumGGColumn.ColumnName)
            End Set
        End Property
        
        Public Property EstremiDoc As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.EstremiDocColumn), Me.dt750_127.EstremiDocColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.EstremiDocColumn), value, Me.dt750_127.EstremiDocColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComDest As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.CodComDestColumn), Me.dt750_127.CodComDestColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.CodComDestColumn), value, Me.dt750_127.CodComDestColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComDest As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.ComDestColumn), Me.dt750_127.ComDestColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.ComDestColumn), value, Me.dt750_127.ComDestColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProDest As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.ProDestColumn), Me.dt750_127.ProDestColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.ProDestColumn), value, Me.dt750_127.ProDestColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapDest As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.CapDestColumn), Me.dt750_127.CapDestColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.CapDestColumn), value, Me.dt750_127.CapDestColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndDest As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.IndDestColumn), Me.dt750_127.IndDestColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.IndDestColumn), value, Me.dt750_127.IndDestColumn.ColumnName)
            End Set
        End Property
        
        Public Property Tipo As System.Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_127.TipoColumn), Me.dt750_127.TipoColumn.ColumnName)
            End Get
            Set
                ' Uses the same substring guard as Calcolo, with the list "0|1|2". Values 0, 1 and
                ' 2 pass, while 3, 12 and -1 are not substrings, so they are refused with a
                ' message box and the old value stays.
                If Not "0|1|2".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Tipo della tabella 750_127",value.ToString()))
                    Return
                End If
                Me.SetField(Me(Me.dt750_127.TipoColumn), value, Me.dt750_127.TipoColumn.ColumnName)
            End Set
        End Property
        
        Public Property RimbAll As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.RimbAllColumn), Me.dt750_127.RimbAllColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.RimbAllColumn), value, Me.dt750_127.RimbAllColumn.ColumnName)
            End Set
        End Property
        
        Public Property RimbVitto As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.RimbVittoColumn), Me.dt750_127.RimbVittoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.RimbVittoColumn), value, Me.dt750_127.RimbVittoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ContB9CE As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.ContB9CEColumn), Me.dt750_127.ContB9CEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.ContB9CEColumn), value, Me.dt750_127.ContB9CEColumn.ColumnName)
            End Set
        End Property
        
        Public Property ContDivB9CE As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.ContDivB9CEColumn), Me.dt750_127.ContDivB9CEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.ContDivB9CEColumn), value, Me.dt750_127.ContDivB9CEColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumGGIta As System.Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_127.NumGGItaColumn), Me.dt750_127.NumGGItaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.NumGGItaColumn), value, Me.dt750_127.NumGGItaColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumGGEst As System.Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_127.NumGGEstColumn), Me.dt750_127.NumGGEstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.NumGGEstColumn), value, Me.dt750_127.NumGGEstColumn.ColumnName)
            End Set
        End Property
        
        Public Property SpeTrasCorr As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_127.SpeTrasCorrColumn), Me.dt750_127.SpeTrasCorrColumn.ColumnName,  _
                        FALSE)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.SpeTrasCorrColumn), value, Me.dt750_127.SpeTrasCorrColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Same forwarding as the Costotrasf overload: False gives the plain SpeTrasCorr result.
        ''' </summary>
        Public ReadOnly Property SpeTrasCorr(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_127.SpeTrasCorrColumn), Me.dt750_127.SpeTrasCorrColumn.ColumnName,  _
                        bolNegative)
            End Get
        End Property
        
        Public Property TotCostiTras As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_127.TotCostiTrasColumn), Me.dt750_127.TotCostiTrasColumn.ColumnName,  _
                        FALSE)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.TotCostiTrasColumn), value, Me.dt750_127.TotCostiTrasColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Same forwarding of bolNegative to GetFieldlong for TotCostiTras.
        ''' </summary>
        Public ReadOnly Property TotCostiTras(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_127.TotCostiTrasColumn), Me.dt750_127.TotCostiTrasColumn.ColumnName,  _
                        bolNegative)
            End Get
        End Property
        
        Public Property DedTrasferte As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_127.DedTrasferteColumn), Me.dt750_127.DedTrasferteColumn.ColumnName,  _
                        FALSE)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.DedTrasferteColumn), value, Me.dt750_127.DedTrasferteColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Same forwarding of bolNegative to GetFieldlong for DedTrasferte.
        ''' </summary>
        Public ReadOnly Property DedTrasferte(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_127.DedTrasferteColumn), Me.dt750_127.DedTrasferteColumn.ColumnName,  _
                        bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Fifth key column. Changing it on a row already in the table is checked against the key,
        ''' so a value that duplicates another row's five key values raises a ConstraintException.
        ''' </summary>
        Public Property Sys_NumArc As System.String
            Get
                Return Me.GetFieldString(Me(Me.dt750_127.Sys_NumArcColumn), Me.dt750_127.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.Sys_NumArcColumn), value, Me.dt750_127.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The column generates this value when the row is created, but the setter can still
        ''' overwrite it.
        ''' </summary>
        Public Property Sys_Identity As System.Int32
            Get
                Return Me.GetFieldInt(Me(Me.dt750_127.Sys_IdentityColumn), Me.dt750_127.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.Sys_IdentityColumn), value, Me.dt750_127.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Must hold a value before the row is added, because the column neither allows DBNull nor
        ''' has a default.
        ''' </summary>
        Public Property Sys_NumDic As System.Int32
            Get
                Return Me.GetFieldInt(Me(Me.dt750_127.Sys_NumDicColumn), Me.dt750_127.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_127.Sys_NumDicColumn), value, Me.dt750_127.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
