' Defines a serializable typed DataSet that holds one table named "750_240", made of String, Long,
' Short and Integer columns, with a typed row class over it. A new instance builds the table, its
' columns and its key in InitClass. A deserialized instance parses the stored XML schema, merges
' it in, and then binds the cached table and column fields by name in InitVars; Clone calls
' InitVars as well. Each row keeps its owning table and reaches every value through that table's
' column fields and the framework's GetField and SetField helpers. A five-column primary key backs
' FindByKey and turns away duplicate rows.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' DebuggerStepThrough makes the debugger step over this class's code rather than into it.
''' Serializable, together with the protected constructor that takes a SerializationInfo, lets the
''' runtime serializers write the data set out and read it back.
''' </summary>
<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_240
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the single typed table, which has to be the same object as
    ''' Tables("750_240"). InitClass sets both at once, and InitVars reassigns the field after
    ''' deserialization and after Clone. It stays Nothing when a deserialized schema holds no table
    ''' of that name.
    ''' </summary>
    Private dt750_240 As _750_240DataTable

    ''' <summary>
    ''' Builds an empty data set that already has its full schema: one table, every column and the
    ''' primary key, ready to take rows.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub

    ''' <summary>
    ''' Entry point for runtime deserialization. The schema must be rebuilt before
    ''' GetSerializationData runs at the end, because the incoming rows need their columns to exist
    ''' first.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New
        ' The schema comes back as XML text stored under "XmlSchema". Bridator presence decides which
        ' of the two construction paths runs.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' In VB, Not binds more loosely than Is, so this test reads as strSchema IsNot Nothing.
        If (Not (strSchema) Is Nothing) Then
            ' A throwaway DataSet parses the schema text, so its names and settings can be read
            ' before anything is added to this instance.
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The lookup uses the fixed table name. A schema saved under any other table name
            ' yields no typed table here, and the Merge below then adds that table as a plain
            ' DataTable.
            If (Not (ds.Tables("750_240")) Is Nothing) Then
                ' The typed table built here copies only the table name and has no columns yet;
                ' its columns arrive through the Merge below.
                Me.Tables.Add(New _750_240DataTable(ds.Tables("750_240")))
            End If
            Me.DataSetName = ds.DataSetName
            ' The setting is copied from the stored schema rather than forced to True, so a data
            ' set serialized with constraints off comes back with them off.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add makes Merge copy the parsed schema into this instance,
            ' adding every column that the typed table lacks, with tables matched by name. The
            ' temporary set holds only a schema, so there are no rows for preserveChanges to
            ' guard.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' This call must come after Merge. Before it the typed table has no columns, so every
            ' column field would be bound to Nothing.
            Me.InitVars
        Else
            ' When no schema text was stored, the default schema is built instead, and the row
            ' data below is read into it.
            Me.InitClass
        End If
        ' Loads the serialized rows through the DataSet base's routine into whichever schema the
        ' branch above built.
        MyBase.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the cached table field to whatever table named "750_240" the collection holds now.
    ''' If a table of that name exists but is not a _750_240DataTable, the CType throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        dt750_240 = CType(Me.Tables("750_240"),_750_240DataTable)
        ' The nested InitVars binds the column fields. It is skipped when the table is absent,
        ' which leaves the _750_240 property returning Nothing.
        If (Not (dt750_240) Is Nothing) Then
            dt750_240.InitVars
        End If
    End Sub

    ''' <summary>
    ''' The data set builds bridator single table here. The private field and Tables then refer to the
    ''' same instance, which the _750_240 property depends on.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_240"
        ' While constraints are enforced, the table's unique key is checked each time a row is
        ' added and each time a key value changes.
        Me.EnforceConstraints = true
        dt750_240 = New _750_240DataTable
        Me.Tables.Add(dt750_240)
    End Sub

    ''' <summary>
    ''' Returning False keeps design-time serializers from writing out the Tables collection; the
    ''' constructors rebuild that collection instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function

    ''' <summary>
    ''' No relations are defined in this class, and returning False keeps design-time serializers
    ''' from persisting the Relations collection.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function

    ''' <summary>
    ''' A table matches only when bridator run-time type is exactly objtype; subclasses do not count. The
    ''' first match wins, and Nothing is returned when no table matches. objtype must be a
    ''' DataTableBase type, or the cast throws InvalidCastException.
    ''' </summary>
    Public Overloads Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim dt As DataTable
        ' With the single table held here, GetTabellaByType(GetType(_750_240DataTable)) returns
        ' that table. GetTabellaByType(GetType(DataTableBase)) returns Nothing, because the loop
        ' compares exact Type objects.
        For Each dt In Me.Tables
            If dt.GetType Is objtype Then
                Return CType(dt, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field instead of looking in Tables, so it is correct only while InitClass
    ''' or InitVars keeps that field in step with the collection.
    ''' </summary>
    Public ReadOnly Property _750_240() As _750_240DataTable
        Get
            Return dt750_240
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        ' MyBase.Clone produces a new instance of this class that has the same schema but no rows.
        ' InitVars then points the clone's cached fields at the tables and columns held in the
        ' clone's own collection.
        Dim cln As ds750_240 = CType(MyBase.Clone,ds750_240)
        cln.InitVars
        Return cln
    End Function

    ''' <summary>
    ''' Represents the strongly named DataTable class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_240DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The column fields appear in table order. InitClass creates them for a new table, and
        ''' InitVars looks them up by name after Clone or deserialization. Row properties reach them
        ''' only through the public ...Column properties.
        ''' </summary>
        Private dcFLAG As DataColumn

        Private dcChiavePadre As DataColumn

        Private dcChiaveCustom As DataColumn

        Private dcChiaveMov As DataColumn

        Private dcTR00_StabOrg As DataColumn

        Private dcTR01_PluUni As DataColumn

        Private dcTR01_PluSos As DataColumn

        Private dcTR02_PluUni As DataColumn

        Private dcTR02_PluSos As DataColumn

        Private dcTR02_CodFis As DataColumn

        Private dcTR03_PluUni As DataColumn

        Private dcTR03_PluSos As DataColumn

        Private dcTR03_CodFis As DataColumn

        Private dcTR04_PluUni As DataColumn

        Private dcTR04_PluSos As DataColumn

        Private dcTR04_CodFis As DataColumn

        Private dcTR05_TotUni As DataColumn

        Private dcTR05_TotSos As DataColumn

        Private dcTR11_CodId As DataColumn

        Private dcTR11_Denom As DataColumn

        Private dcTR11_CodEst As DataColumn

        Private dcTR11_AccPrev As DataColumn

        Private dcTR12_Descr As DataColumn

        Private dcTR12_ValAtt As DataColumn

        Private dcTR12_ValPass As DataColumn

        Private dcTR12_NumMod As DataColumn

        Private dcTR13_Descr As DataColumn

        Private dcTR13_ValAtt As DataColumn

        Private dcTR13_ValPass As DataColumn

        Private dcTR13_NumMod As DataColumn

        Private dcTR14_Descr As DataColumn

        Private dcTR14_ValAtt As DataColumn

        Private dcTR14_ValPass As DataColumn

        Private dcTR14_NumMod As DataColumn

        Private dcTR15_Descr As DataColumn

        Private dcTR15_ValAtt As DataColumn

        Private dcTR15_ValPass As DataColumn

        Private dcTR15_NumMod As DataColumn

        Private dcTR16_Descr As DataColumn

        Private dcTR16_ValAtt As DataColumn

        Private dcTR16_ValPass As DataColumn

        Private dcTR16_NumMod As DataColumn

        Private dcTR17_Descr As DataColumn

        Private dcTR17_ValAtt As DataColumn

        Private dcTR17_ValPass As DataColumn

        Private dcTR17_NumMod As DataColumn

        Private dcTR18_Descr As DataColumn

        Private dcTR18_ValAtt As DataColumn

        Private dcTR18_ValPass As DataColumn

        Private dcTR18_NumMod As DataColumn

        Private dcTR19_Descr As DataColumn

        Private dcTR19_ValAtt As DataColumn

        Private dcTR19_ValPass As DataColumn

        Private dcTR19_NumMod As DataColumn

        Private dcTR20_Descr As DataColumn

        Private dcTR20_ValAtt As DataColumn

        Private dcTR20_ValPass As DataColumn

        Private dcTR20_NumMod As DataColumn

        ''' <summary>
        ''' Three Integer columns close the table. Sys_Identity is numbered automatically, and the
        ''' other two join the three key strings in the primary key.
        ''' </summary>
        Private dcSys_Identity As DataColumn

        Private dcSys_ProcessId As DataColumn

        Private dcSys_UserNumber As DataColumn

        ''' <summary>
        ''' Builds a new table with every column and the key. The other constructor sets the same
        ''' five framework settings to the same values, so any change to them has to be made in both
        ''' places.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_240")
            Me.InitClass
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Takes only the given table's name. It neither creates columns nor calls InitClass, so
        ''' the caller must supply the columns, as the data set's deserialization does through
        ''' Merge, and then call InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()
            ' Columns are bound by name, so any column renamed in InitClass must be renamed here
            ' too. A name that is not found leaves bridator field Nothing. Every row property for that
            ' column then fails when it reads the column's ColumnName.
            dcFLAG = MyBase.Columns("FLAG")
            dcChiavePadre = MyBase.Columns("ChiavePadre")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcChiaveMov = MyBase.Columns("ChiaveMov")
            dcTR00_StabOrg = MyBase.Columns("TR00_StabOrg")
            dcTR01_PluUni = MyBase.Columns("TR01_PluUni")
            dcTR01_PluSos = MyBase.Columns("TR01_PluSos")
            dcTR02_PluUni = MyBase.Columns("TR02_PluUni")
            dcTR02_PluSos = MyBase.Columns("TR02_PluSos")
            dcTR02_CodFis = MyBase.Columns("TR02_CodFis")
            dcTR03_PluUni = MyBase.Columns("TR03_PluUni")
            dcTR03_PluSos = MyBase.Columns("TR03_PluSos")
            dcTR03_CodFis = MyBase.Columns("TR03_CodFis")
            dcTR04_PluUni = MyBase.Columns("TR04_PluUni")
            dcTR04_PluSos = MyBase.Columns("TR04_PluSos")
            dcTR04_CodFis = MyBase.Columns("TR04_CodFis")
            dcTR05_TotUni = MyBase.Columns("TR05_TotUni")
            dcTR05_TotSos = MyBase.Columns("TR05_TotSos")
            dcTR11_CodId = MyBase.Columns("TR11_CodId")
            dcTR11_Denom = MyBase.Columns("TR11_Denom")
            dcTR11_CodEst = MyBase.Columns("TR11_CodEst")
            dcTR11_AccPrev = MyBase.Columns("TR11_AccPrev")
            dcTR12_Descr = MyBase.Columns("TR12_Descr")
            dcTR12_ValAtt = MyBase.Columns("TR12_ValAtt")
            dcTR12_ValPass = MyBase.Columns("TR12_ValPass")
            dcTR12_NumMod = MyBase.Columns("TR12_NumMod")
            dcTR13_Descr = MyBase.Columns("TR13_Descr")
            dcTR13_ValAtt = MyBase.Columns("TR13_ValAtt")
            dcTR13_ValPass = MyBase.Columns("TR13_ValPass")
            dcTR13_NumMod = MyBase.Columns("TR13_NumMod")
            dcTR14_Descr = MyBase.Columns("TR14_Descr")
            dcTR14_ValAtt = MyBase.Columns("TR14_ValAtt")
            dcTR14_ValPass = MyBase.Columns("TR14_ValPass")
            dcTR14_NumMod = MyBase.Columns("TR14_NumMod")
            dcTR15_Descr = MyBase.Columns("TR15_Descr")
            dcTR15_ValAtt = MyBase.Columns("TR15_ValAtt")
            dcTR15_ValPass = MyBase.Columns("TR15_ValPass")
            dcTR15_NumMod = MyBase.Columns("TR15_NumMod")
            dcTR16_Descr = MyBase.Columns("TR16_Descr")
            dcTR16_ValAtt = MyBase.Columns("TR16_ValAtt")
            dcTR16_ValPass = MyBase.Columns("TR16_ValPass")
            dcTR16_NumMod = MyBase.Columns("TR16_NumMod")
            dcTR17_Descr = MyBase.Columns("TR17_Descr")
            dcTR17_ValAtt = MyBase.Columns("TR17_ValAtt")
            dcTR17_ValPass = MyBase.Columns("TR17_ValPass")
            dcTR17_NumMod = MyBase.Columns("TR17_NumMod")
            dcTR18_Descr = MyBase.Columns("TR18_Descr")
            dcTR18_ValAtt = MyBase.Columns("TR18_ValAtt")
            dcTR18_ValPass = MyBase.Columns("TR18_ValPass")
            dcTR18_NumMod = MyBase.Columns("TR18_NumMod")
            dcTR19_Descr = MyBase.Columns("TR19_Descr")
            dcTR19_ValAtt = MyBase.Columns("TR19_ValAtt")
            dcTR19_ValPass = MyBase.Columns("TR19_ValPass")
            dcTR19_NumMod = MyBase.Columns("TR19_NumMod")
            dcTR20_Descr = MyBase.Columns("TR20_Descr")
            dcTR20_ValAtt = MyBase.Columns("TR20_ValAtt")
            dcTR20_ValPass = MyBase.Columns("TR20_ValPass")
            dcTR20_NumMod = MyBase.Columns("TR20_NumMod")
            ' Binding by name leaves the column's AutoIncrement settings exactly as the schema or
            ' the clone supplied them; InitVars does not reapply the seed or the step.
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub

        ''' <summary>
        ''' The order of the Add calls sets each column's ordinal. Every String column gets a
        ''' MaxLength, which the DataColumn enforces: FLAG allows one character, so assigning "AB"
        ''' straight to that column throws ArgumentException.
        ''' </summary>
        Private Sub InitClass()
            ' The third argument is the column Expression. Nothing makes the column a plain stored
            ' column, and every column here is built the same way, so no value is ever computed
            ' from other columns.
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' ADO.NET ignores the "PK" extended property; it is only metadata for code that reads
            ' ExtendedProperties. The real key is the constraint at the end of this method, which
            ' also includes Sys_ProcessId and Sys_UserNumber even though neither carries the "PK"
            ' mark.
            dcChiavePadre.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(dcChiavePadre)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(dcChiaveCustom)
            ' The three key strings allow 4, 3 and 4 characters, so a ChiaveMov value such as
            ' "ABCDE" is refused by the column.
            dcChiaveMov = New DataColumn("ChiaveMov", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(dcChiaveMov)
            ' TR00_StabOrg is a one-character string column, like FLAG.
            dcTR00_StabOrg = New DataColumn("TR00_StabOrg", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR00_StabOrg.MaxLength = 1
            MyBase.Columns.Add(dcTR00_StabOrg)
            ' Long columns store Int64 values and have no length limit. Each one gets a pair of
            ' row properties, one of which takes a bolNegative flag.
            dcTR01_PluUni = New DataColumn("TR01_PluUni", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR01_PluUni)
            dcTR01_PluSos = New DataColumn("TR01_PluSos", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR01_PluSos)
            dcTR02_PluUni = New DataColumn("TR02_PluUni", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR02_PluUni)
            dcTR02_PluSos = New DataColumn("TR02_PluSos", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR02_PluSos)
            ' Each of TR02_CodFis, TR03_CodFis and TR04_CodFis holds at most 11 characters.
            dcTR02_CodFis = New DataColumn("TR02_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR02_CodFis.MaxLength = 11
            MyBase.Columns.Add(dcTR02_CodFis)
            dcTR03_PluUni = New DataColumn("TR03_PluUni", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR03_PluUni)
            dcTR03_PluSos = New DataColumn("TR03_PluSos", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR03_PluSos)
            dcTR03_CodFis = New DataColumn("TR03_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR03_CodFis.MaxLength = 11
            MyBase.Columns.Add(dcTR03_CodFis)
            dcTR04_PluUni = New DataColumn("TR04_PluUni", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR04_PluUni)
            dcTR04_PluSos = New DataColumn("TR04_PluSos", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR04_PluSos)
            dcTR04_CodFis = New DataColumn("TR04_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR04_CodFis.MaxLength = 11
            MyBase.Columns.Add(dcTR04_CodFis)
            dcTR05_TotUni = New DataColumn("TR05_TotUni", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR05_TotUni)
            dcTR05_TotSos = New DataColumn("TR05_TotSos", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR05_TotSos)
            ' The TR11 group is four string columns with limits of 20, 60, 3 and 1 characters.
            dcTR11_CodId = New DataColumn("TR11_CodId", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR11_CodId.MaxLength = 20
            MyBase.Columns.Add(dcTR11_CodId)
            dcTR11_Denom = New DataColumn("TR11_Denom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR11_Denom.MaxLength = 60
            MyBase.Columns.Add(dcTR11_Denom)
            dcTR11_CodEst = New DataColumn("TR11_CodEst", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR11_CodEst.MaxLength = 3
            MyBase.Columns.Add(dcTR11_CodEst)
            dcTR11_AccPrev = New DataColumn("TR11_AccPrev", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR11_AccPrev.MaxLength = 1
            MyBase.Columns.Add(dcTR11_AccPrev)
            ' TR12 through TR20 all repeat one pattern: a 40-character Descr, two Long values and
            ' a Short NumMod. A change made to one group is not carried over to the others.
            dcTR12_Descr = New DataColumn("TR12_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR12_Descr.MaxLength = 40
            MyBase.Columns.Add(dcTR12_Descr)
            dcTR12_ValAtt = New DataColumn("TR12_ValAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR12_ValAtt)
            dcTR12_ValPass = New DataColumn("TR12_ValPass", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR12_ValPass)
            ' NumMod columns store Int16 values, so anything outside -32768 to 32767 cannot be
            ' held in them.
            dcTR12_NumMod = New DataColumn("TR12_NumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR12_NumMod)
            dcTR13_Descr = New DataColumn("TR13_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR13_Descr.MaxLength = 40
            MyBase.Columns.Add(dcTR13_Descr)
            dcTR13_ValAtt = New DataColumn("TR13_ValAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR13_ValAtt)
            dcTR13_ValPass = New DataColumn("TR13_ValPass", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR13_ValPass)
            dcTR13_NumMod = New DataColumn("TR13_NumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR13_NumMod)
            dcTR14_Descr = New DataColumn("TR14_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR14_Descr.MaxLength = 40
            MyBase.Columns.Add(dcTR14_Descr)
            dcTR14_ValAtt = New DataColumn("TR14_ValAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR14_ValAtt)
            dcTR14_ValPass = New DataColumn("TR14_ValPass", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR14_ValPass)
            dcTR14_NumMod = New DataColumn("TR14_NumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR14_NumMod)
            dcTR15_Descr = New DataColumn("TR15_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR15_Descr.MaxLength = 40
            MyBase.Columns.Add(dcTR15_Descr)
            dcTR15_ValAtt = New DataColumn("TR15_ValAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR15_ValAtt)
            dcTR15_ValPass = New DataColumn("TR15_ValPass", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR15_ValPass)
            dcTR15_NumMod = New DataColumn("TR15_NumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR15_NumMod)
            dcTR16_Descr = New DataColumn("TR16_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR16_Descr.MaxLength = 40
            MyBase.Columns.Add(dcTR16_Descr)
            dcTR16_ValAtt = New DataColumn("TR16_ValAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR16_ValAtt)
            dcTR16_ValPass = New DataColumn("TR16_ValPass", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR16_ValPass)
            dcTR16_NumMod = New DataColumn("TR16_NumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR16_NumMod)
            dcTR17_Descr = New DataColumn("TR17_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR17_Descr.MaxLength = 40
            MyBase.Columns.Add(dcTR17_Descr)
            dcTR17_ValAtt = New DataColumn("TR17_ValAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR17_ValAtt)
            dcTR17_ValPass = New DataColumn("TR17_ValPass", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR17_ValPass)
            dcTR17_NumMod = New DataColumn("TR17_NumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR17_NumMod)
            dcTR18_Descr = New DataColumn("TR18_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR18_Descr.MaxLength = 40
            MyBase.Columns.Add(dcTR18_Descr)
            dcTR18_ValAtt = New DataColumn("TR18_ValAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR18_ValAtt)
            dcTR18_ValPass = New DataColumn("TR18_ValPass", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR18_ValPass)
            dcTR18_NumMod = New DataColumn("TR18_NumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR18_NumMod)
            dcTR19_Descr = New DataColumn("TR19_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR19_Descr.MaxLength = 40
            MyBase.Columns.Add(dcTR19_Descr)
            dcTR19_ValAtt = New DataColumn("TR19_ValAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR19_ValAtt)
            dcTR19_ValPass = New DataColumn("TR19_ValPass", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR19_ValPass)
            dcTR19_NumMod = New DataColumn("TR19_NumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR19_NumMod)
            dcTR20_Descr = New DataColumn("TR20_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            dcTR20_Descr.MaxLength = 40
            MyBase.Columns.Add(dcTR20_Descr)
            dcTR20_ValAtt = New DataColumn("TR20_ValAtt", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR20_ValAtt)
            dcTR20_ValPass = New DataColumn("TR20_ValPass", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR20_ValPass)
            dcTR20_NumMod = New DataColumn("TR20_NumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR20_NumMod)
            ' Sys_Identity numbers new rows from 1 in steps of 1, so the first three NewRow calls
            ' give 1, 2 and 3. With AllowDBNull set to False the value cannot be cleared to
            ' DBNull. Because the column is not part of the key, no constraint makes it unique.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = false
            dcSys_Identity.AutoIncrement = true
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' Sys_ProcessId and Sys_UserNumber have no default value, so a new row holds DBNull in
            ' them. Like the three key strings, they must be set before Add_750_240Row, or the add
            ' throws NoNullAllowedException.
            dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_ProcessId)
            dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_UserNumber)
            ' This five-column unique constraint is created as the primary key, because bridator last
            ' argument is True. FindByKey depends on that, since Rows.Find throws
            ' MissingPrimaryKeyException on a table with no primary key. Primary key columns also
            ' refuse DBNull. While EnforceConstraints is True, adding a second row with the same
            ' five values throws ConstraintException.
            Me.Constraints.Add(New UniqueConstraint( "Uqc750_240", New DataColumn () {dcChiavePadre, dcChiaveCustom, dcChiaveMov, dcSys_ProcessId, dcSys_UserNumber}, true))
        End Sub

        ''' <summary>
        ''' Each ...Column property returns its cached field as it is, so it yields Nothing when
        ''' InitVars found no column of that name. The row class goes through these properties for
        ''' both the column and its ColumnName on every access.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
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

        Public ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                Return dcChiaveMov
            End Get
        End Property

        Public ReadOnly Property TR00_StabOrgColumn() As DataColumn
            Get
                Return dcTR00_StabOrg
            End Get
        End Property

        Public ReadOnly Property TR01_PluUniColumn() As DataColumn
            Get
                Return dcTR01_PluUni
            End Get
        End Property

        Public ReadOnly Property TR01_PluSosColumn() As DataColumn
            Get
                Return dcTR01_PluSos
            End Get
        End Property

        Public ReadOnly Property TR02_PluUniColumn() As DataColumn
            Get
                Return dcTR02_PluUni
            End Get
        End Property

        Public ReadOnly Property TR02_PluSosColumn() As DataColumn
            Get
                Return dcTR02_PluSos
            End Get
        End Property

        Public ReadOnly Property TR02_CodFisColumn() As DataColumn
            Get
                Return dcTR02_CodFis
            End Get
        End Property

        Public ReadOnly Property TR03_PluUniColumn() As DataColumn
            Get
                Return dcTR03_PluUni
            End Get
        End Property

        Public ReadOnly Property TR03_PluSosColumn() As DataColumn
            Get
                Return dcTR03_PluSos
            End Get
        End Property

        Public ReadOnly Property TR03_CodFisColumn() As DataColumn
            Get
                Return dcTR03_CodFis
            End Get
        End Property

        Public ReadOnly Property TR04_PluUniColumn() As DataColumn
            Get
                Return dcTR04_PluUni
            End Get
        End Property

        Public ReadOnly Property TR04_PluSosColumn() As DataColumn
            Get
                Return dcTR04_PluSos
            End Get
        End Property

        Public ReadOnly Property TR04_CodFisColumn() As DataColumn
            Get
                Return dcTR04_CodFis
            End Get
        End Property

        Public ReadOnly Property TR05_TotUniColumn() As DataColumn
            Get
                Return dcTR05_TotUni
            End Get
        End Property

        Public ReadOnly Property TR05_TotSosColumn() As DataColumn
            Get
                Return dcTR05_TotSos
            End Get
        End Property

        Public ReadOnly Property TR11_CodIdColumn() As DataColumn
            Get
                Return dcTR11_CodId
            End Get
        End Property

        Public ReadOnly Property TR11_DenomColumn() As DataColumn
            Get
                Return dcTR11_Denom
            End Get
        End Property

        Public ReadOnly Property TR11_CodEstColumn() As DataColumn
            Get
                Return dcTR11_CodEst
            End Get
        End Property

        Public ReadOnly Property TR11_AccPrevColumn() As DataColumn
            Get
                Return dcTR11_AccPrev
            End Get
        End Property

        Public ReadOnly Property TR12_DescrColumn() As DataColumn
            Get
                Return dcTR12_Descr
            End Get
        End Property

        Public ReadOnly Property TR12_ValAttColumn() As DataColumn
            Get
                Return dcTR12_ValAtt
            End Get
        End Property

        Public ReadOnly Property TR12_ValPassColumn() As DataColumn
            Get
                Return dcTR12_ValPass
            End Get
        End Property

        Public ReadOnly Property TR12_NumModColumn() As DataColumn
            Get
                Return dcTR12_NumMod
            End Get
        End Property

        Public ReadOnly Property TR13_DescrColumn() As DataColumn
            Get
                Return dcTR13_Descr
            End Get
        End Property

        Public ReadOnly Property TR13_ValAttColumn() As DataColumn
            Get
                Return dcTR13_ValAtt
            End Get
        End Property

        Public ReadOnly Property TR13_ValPassColumn() As DataColumn
            Get
                Return dcTR13_ValPass
            End Get
        End Property

        Public ReadOnly Property TR13_NumModColumn() As DataColumn
            Get
                Return dcTR13_NumMod
            End Get
        End Property

        Public ReadOnly Property TR14_DescrColumn() As DataColumn
            Get
                Return dcTR14_Descr
            End Get
        End Property

        Public ReadOnly Property TR14_ValAttColumn() As DataColumn
            Get
                Return dcTR14_ValAtt
            End Get
        End Property

        Public ReadOnly Property TR14_ValPassColumn() As DataColumn
            Get
                Return dcTR14_ValPass
            End Get
        End Property

        Public ReadOnly Property TR14_NumModColumn() As DataColumn
            Get
                Return dcTR14_NumMod
            End Get
        End Property

        Public ReadOnly Property TR15_DescrColumn() As DataColumn
            Get
                Return dcTR15_Descr
            End Get
        End Property

        Public ReadOnly Property TR15_ValAttColumn() As DataColumn
            Get
                Return dcTR15_ValAtt
            End Get
        End Property

        Public ReadOnly Property TR15_ValPassColumn() As DataColumn
            Get
                Return dcTR15_ValPass
            End Get
        End Property

        Public ReadOnly Property TR15_NumModColumn() As DataColumn
            Get
                Return dcTR15_NumMod
            End Get
        End Property

        Public ReadOnly Property TR16_DescrColumn() As DataColumn
            Get
                Return dcTR16_Descr
            End Get
        End Property

        Public ReadOnly Property TR16_ValAttColumn() As DataColumn
            Get
                Return dcTR16_ValAtt
            End Get
        End Property

        Public ReadOnly Property TR16_ValPassColumn() As DataColumn
            Get
                Return dcTR16_ValPass
            End Get
        End Property

        Public ReadOnly Property TR16_NumModColumn() As DataColumn
            Get
                Return dcTR16_NumMod
            End Get
        End Property

        Public ReadOnly Property TR17_DescrColumn() As DataColumn
            Get
                Return dcTR17_Descr
            End Get
        End Property

        Public ReadOnly Property TR17_ValAttColumn() As DataColumn
            Get
                Return dcTR17_ValAtt
            End Get
        End Property

        Public ReadOnly Property TR17_ValPassColumn() As DataColumn
            Get
                Return dcTR17_ValPass
            End Get
        End Property

        Public ReadOnly Property TR17_NumModColumn() As DataColumn
            Get
                Return dcTR17_NumMod
            End Get
        End Property

        Public ReadOnly Property TR18_DescrColumn() As DataColumn
            Get
                Return dcTR18_Descr
            End Get
        End Property

        Public ReadOnly Property TR18_ValAttColumn() As DataColumn
            Get
                Return dcTR18_ValAtt
            End Get
        End Property

        Public ReadOnly Property TR18_ValPassColumn() As DataColumn
            Get
                Return dcTR18_ValPass
            End Get
        End Property

        Public ReadOnly Property TR18_NumModColumn() As DataColumn
            Get
                Return dcTR18_NumMod
            End Get
        End Property

        Public ReadOnly Property TR19_DescrColumn() As DataColumn
            Get
                Return dcTR19_Descr
            End Get
        End Property

        Public ReadOnly Property TR19_ValAttColumn() As DataColumn
            Get
                Return dcTR19_ValAtt
            End Get
        End Property

        Public ReadOnly Property TR19_ValPassColumn() As DataColumn
            Get
                Return dcTR19_ValPass
            End Get
        End Property

        Public ReadOnly Property TR19_NumModColumn() As DataColumn
            Get
                Return dcTR19_NumMod
            End Get
        End Property

        Public ReadOnly Property TR20_DescrColumn() As DataColumn
            Get
                Return dcTR20_Descr
            End Get
        End Property

        Public ReadOnly Property TR20_ValAttColumn() As DataColumn
            Get
                Return dcTR20_ValAtt
            End Get
        End Property

        Public ReadOnly Property TR20_ValPassColumn() As DataColumn
            Get
                Return dcTR20_ValPass
            End Get
        End Property

        Public ReadOnly Property TR20_NumModColumn() As DataColumn
            Get
                Return dcTR20_NumMod
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        ''' <summary>
        ''' This property and Sys_UserNumberColumn return two of the five key columns, whose values
        ''' are the last two arguments FindByKey expects.
        ''' </summary>
        Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
            Get
                Return dcSys_ProcessId
            End Get
        End Property

        Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
            Get
                Return dcSys_UserNumber
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted whose deletion has not been
        ''' accepted yet. Rows taken out with Remove_750_240Row are no longer counted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer over Rows. Valid indexes run from 0 to Count - 1, and any other index
        ''' throws IndexOutOfRangeException. The cast holds because this table creates its rows
        ''' through NewRowFromBuilder.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_240Row
            Get
                Return CType(Rows(index), _750_240Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' MyBase.Clone returns a new instance of this class with the same columns and
            ' constraints but no rows. InitVars then points the clone's column fields at the
            ' clone's own copied columns.
            Dim dt As _750_240DataTable = CType(MyBase.Clone,_750_240DataTable)
            dt.InitVars
            Return dt
        End Function

        ''' <summary>
        ''' The new row stays detached until Add_750_240Row is called. Sys_Identity gets bridator next
        ''' auto-increment value when the row is created, even if the row is never added.
        ''' </summary>
        Public Function New_750_240Row() As _750_240Row
            ' The cast holds because NewRow builds the row through NewRowFromBuilder below.
            Return CType(Me.NewRow,_750_240Row)
        End Function

        Public Sub Remove_750_240Row(ByVal row As _750_240Row)
            ' Rows.Remove takes the row out at once, whereas DataRow.Delete only marks it Deleted.
            ' After this call the table keeps no record of the row.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_240Row(ByVal row As _750_240Row)
            ' The row must come from New_750_240Row on this table and must not have been added
            ' already. Adding a row that belongs to another table, or adding the same row twice,
            ' throws ArgumentException.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Enumerates Rows directly, so For Each over the table yields each row as Object in
            ' collection order, rows marked Deleted included. Reading a typed property of a
            ' Deleted row throws DeletedRowInaccessibleException.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' The DataTable base creates every row for this table through this factory, which is
            ' why the typed casts elsewhere hold.
            Return New _750_240Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Tells the DataTable base which row type to use when it builds arrays of rows, so
            ' results such as those from Select can be cast to _750_240Row arrays.
            Return GetType(_750_240Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_240Row
            ' The values must follow the constraint's column order: ChiavePadre, ChiaveCustom,
            ' ChiaveMov, Sys_ProcessId, Sys_UserNumber. FindByKey("A", "B", "C", 7, 3) returns the
            ' row that holds exactly those five values, or Nothing when no row does. With the
            ' default CaseSensitive of False, "a" and "A" match the same key string.
            Return CType(Me.Rows.Find(New Object () {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}),_750_240Row)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_240Row
        Inherits DataRowBase

        Private dt750_240 As _750_240DataTable

        ''' <summary>
        ''' The row keeps bridator owning table so that each property can reach the table's column
        ''' fields. Those fields must already be bound, by InitClass or InitVars, before any
        ''' property is read or written.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because only this table's NewRowFromBuilder constructs these rows.
            ' The field is set only here, so the row keeps pointing at this table even after it is
            ' removed.
            dt750_240 = CType(Me.Table,_750_240DataTable)
        End Sub

        ''' <summary>
        ''' Each typed property passes the current cell value, read through the column object,
        ''' together with the column's name to a framework helper. Reads use a type-specific
        ''' GetField helper, and writes use SetField, so conversion and DBNull handling belong to
        ''' those helpers.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.FLAGColumn), dt750_240.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.FLAGColumn), value, dt750_240.FLAGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Changing a key property on a row that is already in the table re-checks the five-column
        ''' key. A value that collides with another row's key throws ConstraintException while
        ''' EnforceConstraints is True.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.ChiavePadreColumn), dt750_240.ChiavePadreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.ChiavePadreColumn), value, dt750_240.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.ChiaveCustomColumn), dt750_240.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.ChiaveCustomColumn), value, dt750_240.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.ChiaveMovColumn), dt750_240.ChiaveMovColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.ChiaveMovColumn), value, dt750_240.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property TR00_StabOrg() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR00_StabOrgColumn), dt750_240.TR00_StabOrgColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR00_StabOrgColumn), value, dt750_240.TR00_StabOrgColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless Long property always passes False as the third argument, so
        ''' TR01_PluUni and TR01_PluUni(False) return the same value. Only the read-only overload
        ''' below lets the caller choose the flag.
        ''' </summary>
        Public Property TR01_PluUni() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR01_PluUniColumn), dt750_240.TR01_PluUniColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR01_PluUniColumn), value, dt750_240.TR01_PluUniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload has no setter and affects reading only; writes still go through the
        ''' parameterless property.
        ''' </summary>
        Public ReadOnly Property TR01_PluUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR01_PluUniColumn), dt750_240.TR01_PluUniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR01_PluSos() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR01_PluSosColumn), dt750_240.TR01_PluSosColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR01_PluSosColumn), value, dt750_240.TR01_PluSosColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR01_PluSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR01_PluSosColumn), dt750_240.TR01_PluSosColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR02_PluUni() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR02_PluUniColumn), dt750_240.TR02_PluUniColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR02_PluUniColumn), value, dt750_240.TR02_PluUniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR02_PluUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR02_PluUniColumn), dt750_240.TR02_PluUniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR02_PluSos() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR02_PluSosColumn), dt750_240.TR02_PluSosColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR02_PluSosColumn), value, dt750_240.TR02_PluSosColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR02_PluSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR02_PluSosColumn), dt750_240.TR02_PluSosColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' String properties have no flag overload; only the Long ones do. The Short and Integer
        ''' properties call GetFieldShort and GetFieldInt without a flag.
        ''' </summary>
        Public Property TR02_CodFis() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR02_CodFisColumn), dt750_240.TR02_CodFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR02_CodFisColumn), value, dt750_240.TR02_CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property TR03_PluUni() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR03_PluUniColumn), dt750_240.TR03_PluUniColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR03_PluUniColumn), value, dt750_240.TR03_PluUniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR03_PluUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR03_PluUniColumn), dt750_240.TR03_PluUniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR03_PluSos() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR03_PluSosColumn), dt750_240.TR03_PluSosColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR03_PluSosColumn), value, dt750_240.TR03_PluSosColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR03_PluSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR03_PluSosColumn), dt750_240.TR03_PluSosColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR03_CodFis() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR03_CodFisColumn), dt750_240.TR03_CodFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR03_CodFisColumn), value, dt750_240.TR03_CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property TR04_PluUni() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR04_PluUniColumn), dt750_240.TR04_PluUniColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR04_PluUniColumn), value, dt750_240.TR04_PluUniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR04_PluUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR04_PluUniColumn), dt750_240.TR04_PluUniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR04_PluSos() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR04_PluSosColumn), dt750_240.TR04_PluSosColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR04_PluSosColumn), value, dt750_240.TR04_PluSosColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR04_PluSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR04_PluSosColumn), dt750_240.TR04_PluSosColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR04_CodFis() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR04_CodFisColumn), dt750_240.TR04_CodFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR04_CodFisColumn), value, dt750_240.TR04_CodFisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The TR05 pair follows the same getter, setter and overload pattern as the TR01 to TR04
        ''' Long properties.
        ''' </summary>
        Public Property TR05_TotUni() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR05_TotUniColumn), dt750_240.TR05_TotUniColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR05_TotUniColumn), value, dt750_240.TR05_TotUniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR05_TotUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR05_TotUniColumn), dt750_240.TR05_TotUniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR05_TotSos() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR05_TotSosColumn), dt750_240.TR05_TotSosColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR05_TotSosColumn), value, dt750_240.TR05_TotSosColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR05_TotSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR05_TotSosColumn), dt750_240.TR05_TotSosColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Maximum lengths come from the columns, not from these properties: TR11_CodId takes up to
        ''' 20 characters and TR11_Denom up to 60.
        ''' </summary>
        Public Property TR11_CodId() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR11_CodIdColumn), dt750_240.TR11_CodIdColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR11_CodIdColumn), value, dt750_240.TR11_CodIdColumn.ColumnName)
            End Set
        End Property

        Public Property TR11_Denom() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR11_DenomColumn), dt750_240.TR11_DenomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR11_DenomColumn), value, dt750_240.TR11_DenomColumn.ColumnName)
            End Set
        End Property

        Public Property TR11_CodEst() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR11_CodEstColumn), dt750_240.TR11_CodEstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR11_CodEstColumn), value, dt750_240.TR11_CodEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TR11_AccPrev is backed by a one-character column, so any longer string is rejected when
        ''' it is stored.
        ''' </summary>
        Public Property TR11_AccPrev() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR11_AccPrevColumn), dt750_240.TR11_AccPrevColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR11_AccPrevColumn), value, dt750_240.TR11_AccPrevColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each Descr property writes into a 40-character column, so a 41-character text is
        ''' rejected by the column.
        ''' </summary>
        Public Property TR12_Descr() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR12_DescrColumn), dt750_240.TR12_DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR12_DescrColumn), value, dt750_240.TR12_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property TR12_ValAtt() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR12_ValAttColumn), dt750_240.TR12_ValAttColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR12_ValAttColumn), value, dt750_240.TR12_ValAttColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR12_ValAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR12_ValAttColumn), dt750_240.TR12_ValAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR12_ValPass() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR12_ValPassColumn), dt750_240.TR12_ValPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR12_ValPassColumn), value, dt750_240.TR12_ValPassColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR12_ValPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR12_ValPassColumn), dt750_240.TR12_ValPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This Short property is backed by an Int16 column. Its getter takes no flag and reads
        ''' through GetFieldShort.
        ''' </summary>
        Public Property TR12_NumMod() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_240.TR12_NumModColumn), dt750_240.TR12_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR12_NumModColumn), value, dt750_240.TR12_NumModColumn.ColumnName)
            End Set
        End Property

        Public Property TR13_Descr() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR13_DescrColumn), dt750_240.TR13_DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR13_DescrColumn), value, dt750_240.TR13_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property TR13_ValAtt() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR13_ValAttColumn), dt750_240.TR13_ValAttColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR13_ValAttColumn), value, dt750_240.TR13_ValAttColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR13_ValAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR13_ValAttColumn), dt750_240.TR13_ValAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR13_ValPass() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR13_ValPassColumn), dt750_240.TR13_ValPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR13_ValPassColumn), value, dt750_240.TR13_ValPassColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR13_ValPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR13_ValPassColumn), dt750_240.TR13_ValPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR13_NumMod() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_240.TR13_NumModColumn), dt750_240.TR13_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR13_NumModColumn), value, dt750_240.TR13_NumModColumn.ColumnName)
            End Set
        End Property

        Public Property TR14_Descr() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR14_DescrColumn), dt750_240.TR14_DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR14_DescrColumn), value, dt750_240.TR14_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property TR14_ValAtt() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR14_ValAttColumn), dt750_240.TR14_ValAttColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR14_ValAttColumn), value, dt750_240.TR14_ValAttColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR14_ValAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR14_ValAttColumn), dt750_240.TR14_ValAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR14_ValPass() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR14_ValPassColumn), dt750_240.TR14_ValPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR14_ValPassColumn), value, dt750_240.TR14_ValPassColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR14_ValPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR14_ValPassColumn), dt750_240.TR14_ValPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR14_NumMod() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_240.TR14_NumModColumn), dt750_240.TR14_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR14_NumModColumn), value, dt750_240.TR14_NumModColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The TR13 to TR20 properties match the TR12 ones member for member and differ only in the
        ''' column they reach through the owning table.
        ''' </summary>
        Public Property TR15_Descr() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR15_DescrColumn), dt750_240.TR15_DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR15_DescrColumn), value, dt750_240.TR15_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property TR15_ValAtt() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR15_ValAttColumn), dt750_240.TR15_ValAttColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR15_ValAttColumn), value, dt750_240.TR15_ValAttColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR15_ValAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR15_ValAttColumn), dt750_240.TR15_ValAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR15_ValPass() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR15_ValPassColumn), dt750_240.TR15_ValPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR15_ValPassColumn), value, dt750_240.TR15_ValPassColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR15_ValPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR15_ValPassColumn), dt750_240.TR15_ValPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR15_NumMod() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_240.TR15_NumModColumn), dt750_240.TR15_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR15_NumModColumn), value, dt750_240.TR15_NumModColumn.ColumnName)
            End Set
        End Property

        Public Property TR16_Descr() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR16_DescrColumn), dt750_240.TR16_DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR16_DescrColumn), value, dt750_240.TR16_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property TR16_ValAtt() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR16_ValAttColumn), dt750_240.TR16_ValAttColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR16_ValAttColumn), value, dt750_240.TR16_ValAttColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR16_ValAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR16_ValAttColumn), dt750_240.TR16_ValAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR16_ValPass() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR16_ValPassColumn), dt750_240.TR16_ValPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR16_ValPassColumn), value, dt750_240.TR16_ValPassColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR16_ValPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR16_ValPassColumn), dt750_240.TR16_ValPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR16_NumMod() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_240.TR16_NumModColumn), dt750_240.TR16_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR16_NumModColumn), value, dt750_240.TR16_NumModColumn.ColumnName)
            End Set
        End Property

        Public Property TR17_Descr() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR17_DescrColumn), dt750_240.TR17_DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR17_DescrColumn), value, dt750_240.TR17_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property TR17_ValAtt() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR17_ValAttColumn), dt750_240.TR17_ValAttColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR17_ValAttColumn), value, dt750_240.TR17_ValAttColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR17_ValAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR17_ValAttColumn), dt750_240.TR17_ValAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR17_ValPass() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR17_ValPassColumn), dt750_240.TR17_ValPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR17_ValPassColumn), value, dt750_240.TR17_ValPassColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR17_ValPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR17_ValPassColumn), dt750_240.TR17_ValPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR17_NumMod() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_240.TR17_NumModColumn), dt750_240.TR17_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR17_NumModColumn), value, dt750_240.TR17_NumModColumn.ColumnName)
            End Set
        End Property

        Public Property TR18_Descr() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR18_DescrColumn), dt750_240.TR18_DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR18_DescrColumn), value, dt750_240.TR18_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property TR18_ValAtt() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR18_ValAttColumn), dt750_240.TR18_ValAttColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR18_ValAttColumn), value, dt750_240.TR18_ValAttColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR18_ValAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR18_ValAttColumn), dt750_240.TR18_ValAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR18_ValPass() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR18_ValPassColumn), dt750_240.TR18_ValPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR18_ValPassColumn), value, dt750_240.TR18_ValPassColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR18_ValPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR18_ValPassColumn), dt750_240.TR18_ValPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR18_NumMod() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_240.TR18_NumModColumn), dt750_240.TR18_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR18_NumModColumn), value, dt750_240.TR18_NumModColumn.ColumnName)
            End Set
        End Property

        Public Property TR19_Descr() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR19_DescrColumn), dt750_240.TR19_DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR19_DescrColumn), value, dt750_240.TR19_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property TR19_ValAtt() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR19_ValAttColumn), dt750_240.TR19_ValAttColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR19_ValAttColumn), value, dt750_240.TR19_ValAttColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR19_ValAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR19_ValAttColumn), dt750_240.TR19_ValAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR19_ValPass() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR19_ValPassColumn), dt750_240.TR19_ValPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR19_ValPassColumn), value, dt750_240.TR19_ValPassColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR19_ValPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR19_ValPassColumn), dt750_240.TR19_ValPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR19_NumMod() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_240.TR19_NumModColumn), dt750_240.TR19_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR19_NumModColumn), value, dt750_240.TR19_NumModColumn.ColumnName)
            End Set
        End Property

        Public Property TR20_Descr() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_240.TR20_DescrColumn), dt750_240.TR20_DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR20_DescrColumn), value, dt750_240.TR20_DescrColumn.ColumnName)
            End Set
        End Property

        Public Property TR20_ValAtt() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR20_ValAttColumn), dt750_240.TR20_ValAttColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR20_ValAttColumn), value, dt750_240.TR20_ValAttColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR20_ValAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR20_ValAttColumn), dt750_240.TR20_ValAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR20_ValPass() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR20_ValPassColumn), dt750_240.TR20_ValPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR20_ValPassColumn), value, dt750_240.TR20_ValPassColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TR20_ValPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_240.TR20_ValPassColumn), dt750_240.TR20_ValPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TR20_NumMod() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_240.TR20_NumModColumn), dt750_240.TR20_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.TR20_NumModColumn), value, dt750_240.TR20_NumModColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The setter overwrites the automatically generated number. Nothing here keeps
        ''' Sys_Identity unique, because it sits outside the key constraint.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(dt750_240.Sys_IdentityColumn), dt750_240.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.Sys_IdentityColumn), value, dt750_240.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Together with Sys_UserNumber, this value separates rows that share the same three key
        ''' strings. Two rows keyed "A", "B", "C" can both exist as long as either Integer differs.
        ''' </summary>
        Public Property Sys_ProcessId() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(dt750_240.Sys_ProcessIdColumn), dt750_240.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.Sys_ProcessIdColumn), value, dt750_240.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The last of the five key values and the last argument that FindByKey expects. Like
        ''' Sys_ProcessId, it must be set before the row is added.
        ''' </summary>
        Public Property Sys_UserNumber() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(dt750_240.Sys_UserNumberColumn), dt750_240.Sys_UserNumberColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(dt750_240.Sys_UserNumberColumn), value, dt750_240.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
