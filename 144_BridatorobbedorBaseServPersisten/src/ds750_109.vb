' Builds a typed ADO.NET data set around a single table named 750_109, with a typed table class
' and a typed row class whose members are spread over several Partial declarations of the same
' nested classes. A new data set runs InitClass, which creates every column with its type, length
' limits and a three-column primary key; a deserialized one rebuilds the table from the stored XML
' schema through Merge and then binds its column fields with InitVars. The table publishes each
' column as a property. Each row caches its owning table when it is constructed, so its accessors
' can pass the current cell value and the column name to the GetField and SetField helpers. Column
' fields must be bound before any row accessor runs, which is why both Clone overrides call
' InitVars on the copy.
Option Explicit On
Option Strict Off

Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data
Imports System.Collections
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Data.SqlTypes
Imports System.reflection

<System.Serializable()> _
<System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    ''' <summary>
    ''' Holds the typed table for this data set. InitClass assigns a newly built table. InitVars
    ''' reassigns it after deserialization and Clone by looking the table up by name. When a stored
    ''' schema had no table called 750_109 it stays Nothing, and the _750_109 property then returns
    ''' Nothing as well, so callers of that property must be ready for it.
    ''' </summary>
    Private dt750_109 As _750_109DataTable


#Region "Costruttori DataSet"
    ''' <summary>
    ''' Creates an empty data set whose table already has all its columns and its primary key,
    ''' because InitClass runs before the constructor returns; no rows are loaded here, and
    ''' Sys_Identity numbering starts fresh at 1 for this table.
    ''' </summary>
    Sub New()
        MyBase.New()
        ' InitClass comes after the base constructor, so the DataSetName and EnforceConstraints
        ' values it assigns are the ones that last, and the typed table is added to a Tables
        ' collection the base has already set up.
        Call InitClass()

    End Sub

    ''' <summary>
    ''' Rebuilds the data set during runtime deserialization. No base constructor is named, so
    ''' Visual Basic calls the parameterless base constructor first. The table is then built from
    ''' the stored schema, or by InitClass when the stored schema is Nothing, and only after that is
    ''' the serialized state handed to GetSerializationData.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' info.GetValue throws a SerializationException when the stream has no XmlSchema entry at
        ' all, so such a stream never reaches either branch below; an entry whose value is Nothing
        ' leads to the InitClass branch instead.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)

        If Not (strSchema Is Nothing) Then

            ' A scratch DataSet receives the schema, so the tables and settings it describes can
            ' be inspected and merged without altering this instance until Merge runs.
            Dim ds As New DataSet()
            ' ReadXmlSchema loads structure only, meaning tables, columns and constraints; rows
            ' are not part of this string and are not created here.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' When the schema lacks a table named 750_109, no typed table is created, InitVars
            ' later finds nothing under that name, and the dt750_109 field stays Nothing.
            If ds.Tables("750_109") Is Nothing Then
            Else
                ' The typed table is added before Merge so that Merge finds a table of the same
                ' name already present and fills this _750_109DataTable instance. Adding it after
                ' Merge would collide with the plain table Merge had created under that name, and
                ' Tables.Add would throw DuplicateNameException.
                Tables.Add(New _750_109DataTable(ds.Tables("750_109")))
            End If

            ' The name and the constraint setting come from the stored schema rather than from the
            ' values InitClass would give, so a data set serialized with EnforceConstraints False
            ' comes back with it still False and duplicate keys are not checked.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add is what gives the typed table bridator columns,
            ' because bridator DataTable constructor copies only the name. Any other tables in the
            ' schema are added here as plain DataTables.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars can only do its work after Merge, because until then the typed table has a
            ' name but no columns, and every column lookup in its InitVars would return Nothing.
            Me.InitVars()
        Else
            ' Without a schema string the data set is built exactly as by the parameterless
            ' constructor, so the table, its columns and its key all come from code.
            Call InitClass()
        End If
        ' GetSerializationData is reached from both branches and only after the table structure is
        ' in place, so it runs against a data set that already has its typed table when the stored
        ' schema held one.
        Call GetSerializationData(info, context)

    End Sub
    ''' <summary>
    ''' Rebinds dt750_109 to the table named 750_109 and then asks that table to rebind its own
    ''' column fields. Call it whenever Tables has been filled by something other than InitClass, as
    ''' the deserializing constructor and Clone do. The CType throws InvalidCastException if a table
    ''' of that name exists but is a plain DataTable, and yields Nothing when no such table exists.
    ''' </summary>
    Friend Sub InitVars()
        '--- Tabelle ------------------
        Me.dt750_109 = CType(Me.Tables("750_109"), _750_109DataTable)
        '------------------------------

        '---Inizializzazione Variabili
        If Not (Me.dt750_109 Is Nothing) Then
            ' The table's own InitVars is needed because a table built by name only never had its
            ' column fields set; skipping it would leave every *Column property returning Nothing,
            ' and the row accessors, which index the row by those columns, would fail.
            Me.dt750_109.InitVars()
        End If


    End Sub

    ''' <summary>
    ''' Builds the data set from code alone: names it, turns constraint checking on, creates the
    ''' typed table, whose constructor builds the columns and the key, and adds it to Tables.
    ''' </summary>
    Private Sub InitClass()
        ' DataSetName becomes the root element name when the data set is written as XML, so
        ' changing it changes the XML that other readers receive.
        Me.DataSetName = "ds750_109"
        ' With EnforceConstraints True, the table's unique key is checked as rows change; adding a
        ' second row with the same ChiavePadre, ChiaveCustom and Sys_NumArc raises
        ' ConstraintException instead of being accepted.
        Me.EnforceConstraints = True
        '--- Tabelle ------------------
        Me.dt750_109 = New _750_109DataTable
        ' Tables.Add attaches the table to this data set. A second table named 750_109 in the same
        ' data set would raise DuplicateNameException, so InitClass must not run twice on one
        ' instance.
        Tables.Add(Me.dt750_109)
        '------------------------------


    End Sub

#End Region

#Region "Start - ShouldSerializeTables/Relations for Dataset"
    ''' <summary>
    ''' Returning False tells design-time code serialization not to write out the Tables collection,
    ''' because the constructors rebuild the table themselves.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Relations are also left out of design-time serialization; the constructors here create no
    ''' relation between tables.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
#End Region

#Region "Start - GetTabellaByType"
    ''' <summary>
    ''' Returns the first table in Tables whose runtime type is exactly objtype, cast to
    ''' DataTableBase. For example, GetTabellaByType(GetType(_750_109DataTable)) returns the typed
    ''' table, while passing DataTableBase itself matches nothing, because the test compares exact
    ''' types and ignores inheritance.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        ' The loop visits tables in the order they were added, so if two tables had the same type
        ' the earlier one would be returned.
        For Each dt As DataTable In Me.Tables
            ' Equals here is the shared Object.Equals, so a Nothing objtype never matches and the
            ' loop falls through to the final Return.
            If Equals(dt.GetType(), objtype) Then
                ' objtype must name a type derived from DataTableBase: if it names plain DataTable
                ' and such a table is present, for instance one brought in by Merge, the cast
                ' throws InvalidCastException.
                Return CType(dt, DataTableBase)
            End If
        Next

        ' Nothing is also the result when Tables is empty, so callers must test the result before
        ' using it.
        Return Nothing
    End Function

#End Region

#Region "Start - Get Tabelle DbUnico"
    ''' <summary>
    ''' Gives typed access to the table by returning the cached field; after Tables has been changed
    ''' outside InitClass it is current only once InitVars has run.
    ''' </summary>
    Public ReadOnly Property _750_109() As _750_109DataTable
        Get
            Return Me.dt750_109
        End Get
    End Property
#End Region

#Region "Start - Clone dataSet"
    ''' <summary>
    ''' Overrides Clone so that the copy's typed field and its table's column fields refer to the
    ''' copy's own objects.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        ' MyBase.Clone copies structure, meaning tables, columns and constraints, but no rows, and
        ' creates the copy as ds750_109, which is why the CType succeeds.
        Dim lc As ds750_109 = CType(MyBase.Clone(), ds750_109)
        ' InitVars finds the copied 750_109 table by name, so the copy's _750_109 property returns
        ' the copy's table and that table's column fields are bound to its own columns.
        lc.InitVars()
        ' The result is declared as DataSet, so callers need a CType to ds750_109 before they can
        ' use the _750_109 property of the copy.
        Return lc
    End Function

#End Region

#Region "Start - DataTable 750_109"
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_109DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' Each column field holds one DataColumn of this table so that the *Column properties and
        ''' the row accessors reach it without a name lookup. They are filled either by InitClass,
        ''' which creates the columns, or by InitVars, which finds existing columns by name.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        ''' <summary>
        ''' ChiavePadre and ChiaveCustom, together with Sys_NumArc declared further down, form the
        ''' table's three-part primary key.
        ''' </summary>
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        ''' <summary>
        ''' Calc_T, Calc_T4, Calc_T24, Calc_T86, Calc_T_Minus and Calc_T34 are Int16 columns. The
        ''' row setters for Calc_T and Calc_T34 accept only 0 and 1, while the Calc_T86 and
        ''' Calc_T_Minus setters store any Short.
        ''' </summary>
        Private dcCalc_T As DataColumn
        Private dcForzaQuadro As DataColumn
        ''' <summary>
        ''' The fields from T1DiCui onward hold mostly Int64 amount columns; the few String and
        ''' Int16 columns among them are noted where InitClass creates them.
        ''' </summary>
        Private dcT1DiCui As DataColumn
        Private dcT1 As DataColumn
        Private dcT2DiCui As DataColumn
        Private dcT2CostoRid As DataColumn
        Private dcT2CostoAff As DataColumn
        Private dcT2 As DataColumn
        Private dcT3Minusv As DataColumn
        Private dcT3 As DataColumn
        Private dcCalc_T4 As DataColumn
        Private dcT4 As DataColumn
        Private dcT4AltroC2 As DataColumn
        Private dcT4AltroC3 As DataColumn
        Private dcT5DiCui As DataColumn
        Private dcT5 As DataColumn
        Private dcT6 As DataColumn
        Private dcT7 As DataColumn
        Private dcT8 As DataColumn
        Private dcT10 As DataColumn
        Private dcT11 As DataColumn
        Private dcT21DiCui As DataColumn
        Private dcT21DiCuiPart As DataColumn
        Private dcT21 As DataColumn
        Private dcT22CostoAff As DataColumn
        Private dcT22Bar As DataColumn
        Private dcT22DiCui As DataColumn
        Private dcT22DiCuiPart As DataColumn
        Private dcT22 As DataColumn
        Private dcT23Minusv As DataColumn
        Private dcT23 As DataColumn
        Private dcCalc_T24 As DataColumn
        Private dcT24 As DataColumn
        Private dcT24AltroC2 As DataColumn
        Private dcT24AltroC3 As DataColumn
        Private dcT24AltroC4 As DataColumn
        Private dcT25DiCui As DataColumn
        Private dcT25 As DataColumn
        Private dcT26 As DataColumn
        Private dcT27 As DataColumn
        Private dcT28 As DataColumn
        Private dcT29 As DataColumn
        Private dcT30 As DataColumn
        Private dcT31 As DataColumn
        Private dcT32Bar As DataColumn
        Private dcT32 As DataColumn
        Private dcT33Minusv As DataColumn
        Private dcT33 As DataColumn
        Private dcT34 As DataColumn
        Private dcT35DiCui As DataColumn
        Private dcT35 As DataColumn
        Private dcT36 As DataColumn
        Private dcT37 As DataColumn
        Private dcT38 As DataColumn
        Private dcT39 As DataColumn
        ''' <summary>
        ''' NumModSezIII, NumModPartR and NumModCrypto are Int16 columns, read and written through
        ''' Short properties that have no sign-flag overload.
        ''' </summary>
        Private dcNumModSezIII As DataColumn
        Private dcT63Minusv As DataColumn
        Private dcT63Plusv As DataColumn
        Private dcT64_1 As DataColumn
        Private dcT64_2 As DataColumn
        Private dcT64_3 As DataColumn
        Private dcT64_4 As DataColumn
        Private dcT66 As DataColumn
        Private dcT67 As DataColumn
        Private dcT81DiCui As DataColumn
        Private dcT81 As DataColumn
        Private dcT82DiCui As DataColumn
        Private dcT82 As DataColumn
        Private dcT83_Costo As DataColumn
        Private dcT83DiCui As DataColumn
        Private dcT83 As DataColumn
        Private dcT84DiCui As DataColumn
        Private dcT84 As DataColumn
        Private dcT85Minusv As DataColumn
        Private dcT85 As DataColumn
        Private dcCalc_T86 As DataColumn
        Private dcT86 As DataColumn
        Private dcT87 As DataColumn
        Private dcT87Trust As DataColumn
        Private dcT88 As DataColumn
        Private dcT103EccImpSost As DataColumn
        Private dcT103c1 As DataColumn
        Private dcT103c2 As DataColumn
        Private dcT104 As DataColumn
        Private dcNumModPartR As DataColumn
        Private dcTotImpostaDaVers As DataColumn
        ''' <summary>
        ''' RataI_Nov, RataII_Nov, RataIII_Nov and the three Rata _VIII columns further down are the
        ''' six Decimal columns in the table, so they keep fractional values that the Int64 columns
        ''' cannot hold.
        ''' </summary>
        Private dcRataI_Nov As DataColumn
        Private dcRataII_Nov As DataColumn
        Private dcRataIII_Nov As DataColumn
        Private dcCalc_T_Minus As DataColumn
        ''' <summary>
        ''' T92 to T96 each have the same shape: four columns suffixed _Ecc_Ins, numbered c1 to c4,
        ''' followed by five plain columns numbered c1 to c5, all of them Int64.
        ''' </summary>
        Private dcT92c1_Ecc_Ins As DataColumn
        Private dcT92c2_Ecc_Ins As DataColumn
        Private dcT92c3_Ecc_Ins As DataColumn
        Private dcT92c4_Ecc_Ins As DataColumn
        Private dcT92c1 As DataColumn
        Private dcT92c2 As DataColumn
        Private dcT92c3 As DataColumn
        Private dcT92c4 As DataColumn
        Private dcT92c5 As DataColumn
        Private dcT93c1_Ecc_Ins As DataColumn
        Private dcT93c2_Ecc_Ins As DataColumn
        Private dcT93c3_Ecc_Ins As DataColumn
        Private dcT93c4_Ecc_Ins As DataColumn
        Private dcT93c1 As DataColumn
        Private dcT93c2 As DataColumn
        Private dcT93c3 As DataColumn
        Private dcT93c4 As DataColumn
        Private dcT93c5 As DataColumn
        Private dcT94c1_Ecc_Ins As DataColumn
        Private dcT94c2_Ecc_Ins As DataColumn
        Private dcT94c3_Ecc_Ins As DataColumn
        Private dcT94c4_Ecc_Ins As DataColumn
        Private dcT94c1 As DataColumn
        Private dcT94c2 As DataColumn
        Private dcT94c3 As DataColumn
        Private dcT94c4 As DataColumn
        Private dcT94c5 As DataColumn
        Private dcT95c1_Ecc_Ins As DataColumn
        Private dcT95c2_Ecc_Ins As DataColumn
        Private dcT95c3_Ecc_Ins As DataColumn
        Private dcT95c4_Ecc_Ins As DataColumn
        Private dcT95c1 As DataColumn
        Private dcT95c2 As DataColumn
        Private dcT95c3 As DataColumn
        Private dcT95c4 As DataColumn
        Private dcT95c5 As DataColumn
        Private dcT96c1_Ecc_Ins As DataColumn
        Private dcT96c2_Ecc_Ins As DataColumn
        Private dcT96c3_Ecc_Ins As DataColumn
        Private dcT96c4_Ecc_Ins As DataColumn
        Private dcT96c1 As DataColumn
        Private dcT96c2 As DataColumn
        Private dcT96c3 As DataColumn
        Private dcT96c4 As DataColumn
        Private dcT96c5 As DataColumn
        Private dcNumModCrypto As DataColumn
        Private dcTotImpDaVers_VIII As DataColumn
        Private dcRataI_IS_VIII As DataColumn
        Private dcRataII_2_VIII As DataColumn
        Private dcRataIII_2_VIII As DataColumn
        ''' <summary>
        ''' Annota1 to Annota5 are String columns limited to 60 characters each.
        ''' </summary>
        Private dcAnnota1 As DataColumn
        Private dcAnnota2 As DataColumn
        Private dcAnnota3 As DataColumn
        Private dcAnnota4 As DataColumn
        Private dcAnnota5 As DataColumn
        ''' <summary>
        ''' These five fields are declared after the Annota fields, matching the late position of
        ''' their columns in InitClass, so T31DiCui and T32DiCui sit far from T31 and T32 in column
        ''' order.
        ''' </summary>
        Private dcT31DiCui As DataColumn
        Private dcT32DiCui As DataColumn
        Private dcCalc_T34 As DataColumn
        Private dcT102EccImpSost As DataColumn
        Private dcT102c2 As DataColumn
        ''' <summary>
        ''' Sys_NumArc is the third key column; Sys_Identity is numbered automatically; Sys_NumDic
        ''' must be given a value before a row is added, all as set up in InitClass.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

#Region "Start - Costructor"
        ''' <summary>
        ''' Builds a complete table: InitClass creates the columns and the key before the base
        ''' settings are assigned. The constructor is Friend, so code outside this assembly gets the
        ''' table through a data set rather than creating one.
        ''' </summary>
        Friend Sub New()
            ' The name passed to the base must stay 750_109, because the data set's InitVars and
            ' the deserializing constructor both look the table up under that name.
            MyBase.New("750_109")
            Call InitClass()
            ' The same five base settings are repeated in the constructor that takes a DataTable;
            ' a change to one must be copied to the other, or tables built during deserialization
            ' would carry different settings from tables built in code.
            MyBase.NomeDatabase = "BNSTUDIO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"

        End Sub
        ''' <summary>
        ''' Takes only the TableName of the given table, not bridator columns or rows; the columns
        ''' are added later by the data set's Merge. The table must not be Nothing.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' There is no InitClass call here: the table starts with no columns, and its column
            ' fields stay Nothing until Merge has added the columns and InitVars has bound them.
            MyBase.NomeDatabase = "BNSTUDIO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub
#End Region

#Region "Variabili"
        ''' <summary>
        ''' Each column is looked up by name. A column that is absent from the schema leaves bridator
        ''' field Nothing without raising an error, so renaming a schema column silently unbinds
        ''' bridator field here.
        ''' </summary>
        Friend Sub InitVars()
            ' The assignments are independent of each other, so their order does not matter.
            ' However, every field added to the table class needs an assignment here as well as in
            ' InitClass, or it will be set for tables built in code but Nothing for deserialized
            ' or cloned ones. Name lookup in Columns ignores case unless two columns differ only
            ' in case.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalc_T = MyBase.Columns("Calc_T")
            Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            Me.dcT1DiCui = MyBase.Columns("T1DiCui")
            Me.dcT1 = MyBase.Columns("T1")
            Me.dcT2DiCui = MyBase.Columns("T2DiCui")
            Me.dcT2CostoRid = MyBase.Columns("T2CostoRid")
            Me.dcT2CostoAff = MyBase.Columns("T2CostoAff")
            Me.dcT2 = MyBase.Columns("T2")
            Me.dcT3Minusv = MyBase.Columns("T3Minusv")
            Me.dcT3 = MyBase.Columns("T3")
            Me.dcCalc_T4 = MyBase.Columns("Calc_T4")
            Me.dcT4 = MyBase.Columns("T4")
            Me.dcT4AltroC2 = MyBase.Columns("T4AltroC2")
            Me.dcT4AltroC3 = MyBase.Columns("T4AltroC3")
            Me.dcT5DiCui = MyBase.Columns("T5DiCui")
            Me.dcT5 = MyBase.Columns("T5")
            Me.dcT6 = MyBase.Columns("T6")
            Me.dcT7 = MyBase.Columns("T7")
            Me.dcT8 = MyBase.Columns("T8")
            Me.dcT10 = MyBase.Columns("T10")
            Me.dcT11 = MyBase.Columns("T11")
            Me.dcT21DiCui = MyBase.Columns("T21DiCui")
            Me.dcT21DiCuiPart = MyBase.Columns("T21DiCuiPart")
            Me.dcT21 = MyBase.Columns("T21")
            Me.dcT22CostoAff = MyBase.Columns("T22CostoAff")
            Me.dcT22Bar = MyBase.Columns("T22Bar")
            Me.dcT22DiCui = MyBase.Columns("T22DiCui")
            Me.dcT22DiCuiPart = MyBase.Columns("T22DiCuiPart")
            Me.dcT22 = MyBase.Columns("T22")
            Me.dcT23Minusv = MyBase.Columns("T23Minusv")
            Me.dcT23 = MyBase.Columns("T23")
            Me.dcCalc_T24 = MyBase.Columns("Calc_T24")
            Me.dcT24 = MyBase.Columns("T24")
            Me.dcT24AltroC2 = MyBase.Columns("T24AltroC2")
            Me.dcT24AltroC3 = MyBase.Columns("T24AltroC3")
            Me.dcT24AltroC4 = MyBase.Columns("T24AltroC4")
            Me.dcT25DiCui = MyBase.Columns("T25DiCui")
            Me.dcT25 = MyBase.Columns("T25")
            Me.dcT26 = MyBase.Columns("T26")
            Me.dcT27 = MyBase.Columns("T27")
            Me.dcT28 = MyBase.Columns("T28")
            Me.dcT29 = MyBase.Columns("T29")
            Me.dcT30 = MyBase.Columns("T30")
            Me.dcT31 = MyBase.Columns("T31")
            Me.dcT32Bar = MyBase.Columns("T32Bar")
            Me.dcT32 = MyBase.Columns("T32")
            Me.dcT33Minusv = MyBase.Columns("T33Minusv")
            Me.dcT33 = MyBase.Columns("T33")
            Me.dcT34 = MyBase.Columns("T34")
            Me.dcT35DiCui = MyBase.Columns("T35DiCui")
            Me.dcT35 = MyBase.Columns("T35")
            Me.dcT36 = MyBase.Columns("T36")
            Me.dcT37 = MyBase.Columns("T37")
            Me.dcT38 = MyBase.Columns("T38")
            Me.dcT39 = MyBase.Columns("T39")
            Me.dcNumModSezIII = MyBase.Columns("NumModSezIII")
            Me.dcT63Minusv = MyBase.Columns("T63Minusv")
            Me.dcT63Plusv = MyBase.Columns("T63Plusv")
            Me.dcT64_1 = MyBase.Columns("T64_1")
            Me.dcT64_2 = MyBase.Columns("T64_2")
            Me.dcT64_3 = MyBase.Columns("T64_3")
            Me.dcT64_4 = MyBase.Columns("T64_4")
            Me.dcT66 = MyBase.Columns("T66")
            Me.dcT67 = MyBase.Columns("T67")
            Me.dcT81DiCui = MyBase.Columns("T81DiCui")
            Me.dcT81 = MyBase.Columns("T81")
            Me.dcT82DiCui = MyBase.Columns("T82DiCui")
            Me.dcT82 = MyBase.Columns("T82")
            Me.dcT83_Costo = MyBase.Columns("T83_Costo")
            Me.dcT83DiCui = MyBase.Columns("T83DiCui")
            Me.dcT83 = MyBase.Columns("T83")
            Me.dcT84DiCui = MyBase.Columns("T84DiCui")
            Me.dcT84 = MyBase.Columns("T84")
            Me.dcT85Minusv = MyBase.Columns("T85Minusv")
            Me.dcT85 = MyBase.Columns("T85")
            Me.dcCalc_T86 = MyBase.Columns("Calc_T86")
            Me.dcT86 = MyBase.Columns("T86")
            Me.dcT87 = MyBase.Columns("T87")
            Me.dcT87Trust = MyBase.Columns("T87Trust")
            Me.dcT88 = MyBase.Columns("T88")
            Me.dcT103EccImpSost = MyBase.Columns("T103EccImpSost")
            Me.dcT103c1 = MyBase.Columns("T103c1")
            Me.dcT103c2 = MyBase.Columns("T103c2")
            Me.dcT104 = MyBase.Columns("T104")
            Me.dcNumModPartR = MyBase.Columns("NumModPartR")
            Me.dcTotImpostaDaVers = MyBase.Columns("TotImpostaDaVers")
            Me.dcRataI_Nov = MyBase.Columns("RataI_Nov")
            Me.dcRataII_Nov = MyBase.Columns("RataII_Nov")
            Me.dcRataIII_Nov = MyBase.Columns("RataIII_Nov")
            Me.dcCalc_T_Minus = MyBase.Columns("Calc_T_Minus")
            Me.dcT92c1_Ecc_Ins = MyBase.Columns("T92c1_Ecc_Ins")
            Me.dcT92c2_Ecc_Ins = MyBase.Columns("T92c2_Ecc_Ins")
            Me.dcT92c3_Ecc_Ins = MyBase.Columns("T92c3_Ecc_Ins")
            Me.dcT92c4_Ecc_Ins = MyBase.Columns("T92c4_Ecc_Ins")
            Me.dcT92c1 = MyBase.Columns("T92c1")
            Me.dcT92c2 = MyBase.Columns("T92c2")
            Me.dcT92c3 = MyBase.Columns("T92c3")
            Me.dcT92c4 = MyBase.Columns("T92c4")
            Me.dcT92c5 = MyBase.Columns("T92c5")
            Me.dcT93c1_Ecc_Ins = MyBase.Columns("T93c1_Ecc_Ins")
            Me.dcT93c2_Ecc_Ins = MyBase.Columns("T93c2_Ecc_Ins")
            Me.dcT93c3_Ecc_Ins = MyBase.Columns("T93c3_Ecc_Ins")
            Me.dcT93c4_Ecc_Ins = MyBase.Columns("T93c4_Ecc_Ins")
            Me.dcT93c1 = MyBase.Columns("T93c1")
            Me.dcT93c2 = MyBase.Columns("T93c2")
            Me.dcT93c3 = MyBase.Columns("T93c3")
            Me.dcT93c4 = MyBase.Columns("T93c4")
            Me.dcT93c5 = MyBase.Columns("T93c5")
            Me.dcT94c1_Ecc_Ins = MyBase.Columns("T94c1_Ecc_Ins")
            Me.dcT94c2_Ecc_Ins = MyBase.Columns("T94c2_Ecc_Ins")
            Me.dcT94c3_Ecc_Ins = MyBase.Columns("T94c3_Ecc_Ins")
            Me.dcT94c4_Ecc_Ins = MyBase.Columns("T94c4_Ecc_Ins")
            Me.dcT94c1 = MyBase.Columns("T94c1")
            Me.dcT94c2 = MyBase.Columns("T94c2")
            Me.dcT94c3 = MyBase.Columns("T94c3")
            Me.dcT94c4 = MyBase.Columns("T94c4")
            Me.dcT94c5 = MyBase.Columns("T94c5")
            Me.dcT95c1_Ecc_Ins = MyBase.Columns("T95c1_Ecc_Ins")
            Me.dcT95c2_Ecc_Ins = MyBase.Columns("T95c2_Ecc_Ins")
            Me.dcT95c3_Ecc_Ins = MyBase.Columns("T95c3_Ecc_Ins")
            Me.dcT95c4_Ecc_Ins = MyBase.Columns("T95c4_Ecc_Ins")
            Me.dcT95c1 = MyBase.Columns("T95c1")
            Me.dcT95c2 = MyBase.Columns("T95c2")
            Me.dcT95c3 = MyBase.Columns("T95c3")
            Me.dcT95c4 = MyBase.Columns("T95c4")
            Me.dcT95c5 = MyBase.Columns("T95c5")
            Me.dcT96c1_Ecc_Ins = MyBase.Columns("T96c1_Ecc_Ins")
            Me.dcT96c2_Ecc_Ins = MyBase.Columns("T96c2_Ecc_Ins")
            Me.dcT96c3_Ecc_Ins = MyBase.Columns("T96c3_Ecc_Ins")
            Me.dcT96c4_Ecc_Ins = MyBase.Columns("T96c4_Ecc_Ins")
            Me.dcT96c1 = MyBase.Columns("T96c1")
            Me.dcT96c2 = MyBase.Columns("T96c2")
            Me.dcT96c3 = MyBase.Columns("T96c3")
            Me.dcT96c4 = MyBase.Columns("T96c4")
            Me.dcT96c5 = MyBase.Columns("T96c5")
            Me.dcNumModCrypto = MyBase.Columns("NumModCrypto")
            Me.dcTotImpDaVers_VIII = MyBase.Columns("TotImpDaVers_VIII")
            Me.dcRataI_IS_VIII = MyBase.Columns("RataI_IS_VIII")
            Me.dcRataII_2_VIII = MyBase.Columns("RataII_2_VIII")
            Me.dcRataIII_2_VIII = MyBase.Columns("RataIII_2_VIII")
            Me.dcAnnota1 = MyBase.Columns("Annota1")
            Me.dcAnnota2 = MyBase.Columns("Annota2")
            Me.dcAnnota3 = MyBase.Columns("Annota3")
            Me.dcAnnota4 = MyBase.Columns("Annota4")
            Me.dcAnnota5 = MyBase.Columns("Annota5")
            Me.dcT31DiCui = MyBase.Columns("T31DiCui")
            Me.dcT32DiCui = MyBase.Columns("T32DiCui")
            Me.dcCalc_T34 = MyBase.Columns("Calc_T34")
            Me.dcT102EccImpSost = MyBase.Columns("T102EccImpSost")
            Me.dcT102c2 = MyBase.Columns("T102c2")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub


#End Region

    End Class

#End Region

End Class

Partial Public Class ds750_109
    Inherits DataSetBase
    
	
	Partial Public Class _750_109DataTable
		Inherits DataTableBase
		Implements IEnumerable 
		
		#Region "Costruttori"
			
		''' <summary>
		''' Builds the schema. Each column is created, given bridator limits and added to the table in
		''' turn, and the unique key is declared after the last column. Adding a column with a name
		''' already in the table throws. Run this once per table instance.
		''' </summary>
		Private Sub InitClass()
		
			' MappingType.Element makes WriteXml emit the column as a child element. Every column
			' below uses it, so the XML element order follows the order in which the columns are
			' added here, and moving a creation block changes both column ordinals and XML layout.
			dcFLAG = New System.Data.DataColumn("FLAG",GetType(System.String),Nothing, System.Data.MappingType.Element)
			' A FLAG value longer than one character is refused by ADO.NET with an
			' ArgumentException when it is stored in the cell; MaxLength means nothing for the
			' numeric columns, which is why they set none.
			dcFLAG.MaxLength = 1
			Me.Columns.Add(dcFLAG)
			
			
			dcDatVar = New System.Data.DataColumn("DatVar",GetType(System.String),Nothing, System.Data.MappingType.Element)
			' DatVar accepts up to six characters, so "123456" is stored and a seven-character
			' value fails when it is written to the cell.
			dcDatVar.MaxLength = 6
			Me.Columns.Add(dcDatVar)
			
			
			dcOraVar = New System.Data.DataColumn("OraVar",GetType(System.String),Nothing, System.Data.MappingType.Element)
			' OraVar is limited to four characters under the same rule as FLAG and DatVar.
			dcOraVar.MaxLength = 4
			Me.Columns.Add(dcOraVar)
			
			
			dcFlagEdit = New System.Data.DataColumn("FlagEdit",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcFlagEdit.MaxLength = 1
			Me.Columns.Add(dcFlagEdit)
			
			
			dcChiavePadre = New System.Data.DataColumn("ChiavePadre",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcChiavePadre.MaxLength = 4
			' The PK entry is only a marker in ExtendedProperties and creates no key by itself;
			' the key comes from the UniqueConstraint at the end. Adding the same entry twice to
			' ExtendedProperties throws ArgumentException, so this must run once per column.
			dcChiavePadre.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(dcChiavePadre)
			
			
			dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom",GetType(System.String),Nothing, System.Data.MappingType.Element)
			' ChiaveCustom is limited to three characters and carries the PK marker as well;
			' Sys_NumArc, the third key column, is created without the marker.
			dcChiaveCustom.MaxLength = 3
			dcChiaveCustom.ExtendedProperties.Add("PK", true)
			Me.Columns.Add(dcChiaveCustom)
			
			
			' Calc_T has no MaxLength because it is Int16; the row setter adds its own rule that
			' only 0 and 1 are stored.
			dcCalc_T = New System.Data.DataColumn("Calc_T",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T)
			
			
			dcForzaQuadro = New System.Data.DataColumn("ForzaQuadro",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcForzaQuadro.MaxLength = 1
			Me.Columns.Add(dcForzaQuadro)
			
			
			' Amount lines are Int64, so they hold whole numbers only. A fractional value assigned
			' here is converted to an integer rather than stored with bridator decimals.
			dcT1DiCui = New System.Data.DataColumn("T1DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT1DiCui)
			
			
			' The DiCui column of a pair is added just before its main column, as T1DiCui is
			' before T1, which fixes their relative ordinals; T31DiCui and T32DiCui are the
			' exceptions, added near the end.
			dcT1 = New System.Data.DataColumn("T1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT1)
			
			
			dcT2DiCui = New System.Data.DataColumn("T2DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT2DiCui)
			
			
			' T2CostoRid and T2CostoAff are one-character String columns even though they sit
			' among Int64 amounts; their row properties are String and have no sign-flag overload.
			dcT2CostoRid = New System.Data.DataColumn("T2CostoRid",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcT2CostoRid.MaxLength = 1
			Me.Columns.Add(dcT2CostoRid)
			
			
			dcT2CostoAff = New System.Data.DataColumn("T2CostoAff",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcT2CostoAff.MaxLength = 1
			Me.Columns.Add(dcT2CostoAff)
			
			
			dcT2 = New System.Data.DataColumn("T2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT2)
			
			
			' T3Minusv precedes T3, as T23Minusv, T33Minusv and T85Minusv precede theirs;
			' T63Minusv is instead followed by T63Plusv.
			dcT3Minusv = New System.Data.DataColumn("T3Minusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT3Minusv)
			
			
			dcT3 = New System.Data.DataColumn("T3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT3)
			
			
			' Calc_T4 is an Int16 column like Calc_T; the column itself carries no rule on its
			' values, so any Short can be stored unless a row setter checks it first.
			dcCalc_T4 = New System.Data.DataColumn("Calc_T4",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T4)
			
			
			dcT4 = New System.Data.DataColumn("T4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT4)
			
			
			' T4AltroC2 and T4AltroC3 follow T4; the T24 group has one more of these, T24AltroC4.
			dcT4AltroC2 = New System.Data.DataColumn("T4AltroC2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT4AltroC2)
			
			
			dcT4AltroC3 = New System.Data.DataColumn("T4AltroC3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT4AltroC3)
			
			
			dcT5DiCui = New System.Data.DataColumn("T5DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT5DiCui)
			
			
			dcT5 = New System.Data.DataColumn("T5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT5)
			
			
			dcT6 = New System.Data.DataColumn("T6",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT6)
			
			
			dcT7 = New System.Data.DataColumn("T7",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT7)
			
			
			dcT8 = New System.Data.DataColumn("T8",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT8)
			
			
			dcT10 = New System.Data.DataColumn("T10",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT10)
			
			
			dcT11 = New System.Data.DataColumn("T11",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT11)
			
			
			dcT21DiCui = New System.Data.DataColumn("T21DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT21DiCui)
			
			
			' T21DiCuiPart sits between T21DiCui and T21, and T22DiCuiPart is placed the same way
			' between T22DiCui and T22.
			dcT21DiCuiPart = New System.Data.DataColumn("T21DiCuiPart",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT21DiCuiPart)
			
			
			dcT21 = New System.Data.DataColumn("T21",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT21)
			
			
			' T22CostoAff is Int16, unlike T2CostoAff, which is a one-character String, so the two
			' accept different kinds of value: one character there, a whole number from -32768 to
			' 32767 here.
			dcT22CostoAff = New System.Data.DataColumn("T22CostoAff",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT22CostoAff)
			
			
			' T22Bar and T32Bar are one-character String columns placed among the Int64 amounts of
			' their groups.
			dcT22Bar = New System.Data.DataColumn("T22Bar",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcT22Bar.MaxLength = 1
			Me.Columns.Add(dcT22Bar)
			
			
			dcT22DiCui = New System.Data.DataColumn("T22DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT22DiCui)
			
			
			dcT22DiCuiPart = New System.Data.DataColumn("T22DiCuiPart",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT22DiCuiPart)
			
			
			dcT22 = New System.Data.DataColumn("T22",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT22)
			
			
			dcT23Minusv = New System.Data.DataColumn("T23Minusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT23Minusv)
			
			
			dcT23 = New System.Data.DataColumn("T23",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT23)
			
			
			dcCalc_T24 = New System.Data.DataColumn("Calc_T24",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T24)
			
			
			dcT24 = New System.Data.DataColumn("T24",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT24)
			
			
			dcT24AltroC2 = New System.Data.DataColumn("T24AltroC2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT24AltroC2)
			
			
			dcT24AltroC3 = New System.Data.DataColumn("T24AltroC3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT24AltroC3)
			
			
			dcT24AltroC4 = New System.Data.DataColumn("T24AltroC4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT24AltroC4)
			
			
			dcT25DiCui = New System.Data.DataColumn("T25DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT25DiCui)
			
			
			dcT25 = New System.Data.DataColumn("T25",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT25)
			
			
			dcT26 = New System.Data.DataColumn("T26",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT26)
			
			
			dcT27 = New System.Data.DataColumn("T27",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT27)
			
			
			dcT28 = New System.Data.DataColumn("T28",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT28)
			
			
			dcT29 = New System.Data.DataColumn("T29",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT29)
			
			
			dcT30 = New System.Data.DataColumn("T30",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT30)
			
			
			dcT31 = New System.Data.DataColumn("T31",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT31)
			
			
			dcT32Bar = New System.Data.DataColumn("T32Bar",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcT32Bar.MaxLength = 1
			Me.Columns.Add(dcT32Bar)
			
			
			dcT32 = New System.Data.DataColumn("T32",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT32)
			
			
			dcT33Minusv = New System.Data.DataColumn("T33Minusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT33Minusv)
			
			
			dcT33 = New System.Data.DataColumn("T33",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT33)
			
			
			dcT34 = New System.Data.DataColumn("T34",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT34)
			
			
			dcT35DiCui = New System.Data.DataColumn("T35DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT35DiCui)
			
			
			dcT35 = New System.Data.DataColumn("T35",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT35)
			
			
			dcT36 = New System.Data.DataColumn("T36",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT36)
			
			
			dcT37 = New System.Data.DataColumn("T37",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT37)
			
			
			dcT38 = New System.Data.DataColumn("T38",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT38)
			
			
			dcT39 = New System.Data.DataColumn("T39",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT39)
			
			
			' NumModSezIII is Int16, so it holds whole numbers from -32768 to 32767. With Option
			' Strict Off, a larger value given to its Short setter fails with OverflowException
			' during conversion, before SetField is reached.
			dcNumModSezIII = New System.Data.DataColumn("NumModSezIII",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcNumModSezIII)
			
			
			dcT63Minusv = New System.Data.DataColumn("T63Minusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT63Minusv)
			
			
			dcT63Plusv = New System.Data.DataColumn("T63Plusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT63Plusv)
			
			
			dcT64_1 = New System.Data.DataColumn("T64_1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT64_1)
			
			
			dcT64_2 = New System.Data.DataColumn("T64_2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT64_2)
			
			
			dcT64_3 = New System.Data.DataColumn("T64_3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT64_3)
			
			
			dcT64_4 = New System.Data.DataColumn("T64_4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT64_4)
			
			
			dcT66 = New System.Data.DataColumn("T66",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT66)
			
			
			dcT67 = New System.Data.DataColumn("T67",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT67)
			
			
			dcT81DiCui = New System.Data.DataColumn("T81DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT81DiCui)
			
			
			dcT81 = New System.Data.DataColumn("T81",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT81)
			
			
			dcT82DiCui = New System.Data.DataColumn("T82DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT82DiCui)
			
			
			dcT82 = New System.Data.DataColumn("T82",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT82)
			
			
			' T83_Costo is the one String column among the T81 to T88 columns, limited to one
			' character, and its row property has no sign-flag overload.
			dcT83_Costo = New System.Data.DataColumn("T83_Costo",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcT83_Costo.MaxLength = 1
			Me.Columns.Add(dcT83_Costo)
			
			
			dcT83DiCui = New System.Data.DataColumn("T83DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT83DiCui)
			
			
			dcT83 = New System.Data.DataColumn("T83",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT83)
			
			
			dcT84DiCui = New System.Data.DataColumn("T84DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT84DiCui)
			
			
			dcT84 = New System.Data.DataColumn("T84",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT84)
			
			
			dcT85Minusv = New System.Data.DataColumn("T85Minusv",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT85Minusv)
			
			
			dcT85 = New System.Data.DataColumn("T85",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT85)
			
			
			dcCalc_T86 = New System.Data.DataColumn("Calc_T86",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T86)
			
			
			dcT86 = New System.Data.DataColumn("T86",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT86)
			
			
			dcT87 = New System.Data.DataColumn("T87",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT87)
			
			
			' T87Trust is an Int64 column of its own, placed right after T87 and before T88.
			dcT87Trust = New System.Data.DataColumn("T87Trust",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT87Trust)
			
			
			dcT88 = New System.Data.DataColumn("T88",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT88)
			
			
			' T103EccImpSost, T103c1 and T103c2 come before T104, while T102EccImpSost and T102c2
			' are appended much later, after Calc_T34.
			dcT103EccImpSost = New System.Data.DataColumn("T103EccImpSost",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT103EccImpSost)
			
			
			dcT103c1 = New System.Data.DataColumn("T103c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT103c1)
			
			
			dcT103c2 = New System.Data.DataColumn("T103c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT103c2)
			
			
			dcT104 = New System.Data.DataColumn("T104",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT104)
			
			
			' NumModPartR is Int16 and sits between T104 and TotImpostaDaVers.
			dcNumModPartR = New System.Data.DataColumn("NumModPartR",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcNumModPartR)
			
			
			dcTotImpostaDaVers = New System.Data.DataColumn("TotImpostaDaVers",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcTotImpostaDaVers)
			
			
			' RataI_Nov is Decimal, so 100.50 is kept as 100.50; the same amount in one of the
			' Int64 columns could only be a whole number.
			dcRataI_Nov = New System.Data.DataColumn("RataI_Nov",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataI_Nov)
			
			
			dcRataII_Nov = New System.Data.DataColumn("RataII_Nov",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataII_Nov)
			
			
			dcRataIII_Nov = New System.Data.DataColumn("RataIII_Nov",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataIII_Nov)
			
			
			' Calc_T_Minus is Int16 and is added just before the T92 block.
			dcCalc_T_Minus = New System.Data.DataColumn("Calc_T_Minus",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T_Minus)
			
			
			' The four _Ecc_Ins columns of T92 come before its five plain columns; T93 to T96
			' repeat this order, which fixes their positions in the table and in written XML.
			dcT92c1_Ecc_Ins = New System.Data.DataColumn("T92c1_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c1_Ecc_Ins)
			
			
			dcT92c2_Ecc_Ins = New System.Data.DataColumn("T92c2_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c2_Ecc_Ins)
			
			
			dcT92c3_Ecc_Ins = New System.Data.DataColumn("T92c3_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c3_Ecc_Ins)
			
			
			dcT92c4_Ecc_Ins = New System.Data.DataColumn("T92c4_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c4_Ecc_Ins)
			
			
			dcT92c1 = New System.Data.DataColumn("T92c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c1)
			
			
			dcT92c2 = New System.Data.DataColumn("T92c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c2)
			
			
			dcT92c3 = New System.Data.DataColumn("T92c3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c3)
			
			
			dcT92c4 = New System.Data.DataColumn("T92c4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c4)
			
			
			dcT92c5 = New System.Data.DataColumn("T92c5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT92c5)
			
			
			dcT93c1_Ecc_Ins = New System.Data.DataColumn("T93c1_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c1_Ecc_Ins)
			
			
			dcT93c2_Ecc_Ins = New System.Data.DataColumn("T93c2_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c2_Ecc_Ins)
			
			
			dcT93c3_Ecc_Ins = New System.Data.DataColumn("T93c3_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c3_Ecc_Ins)
			
			
			dcT93c4_Ecc_Ins = New System.Data.DataColumn("T93c4_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c4_Ecc_Ins)
			
			
			dcT93c1 = New System.Data.DataColumn("T93c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c1)
			
			
			dcT93c2 = New System.Data.DataColumn("T93c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c2)
			
			
			dcT93c3 = New System.Data.DataColumn("T93c3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c3)
			
			
			dcT93c4 = New System.Data.DataColumn("T93c4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c4)
			
			
			dcT93c5 = New System.Data.DataColumn("T93c5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT93c5)
			
			
			dcT94c1_Ecc_Ins = New System.Data.DataColumn("T94c1_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c1_Ecc_Ins)
			
			
			dcT94c2_Ecc_Ins = New System.Data.DataColumn("T94c2_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c2_Ecc_Ins)
			
			
			dcT94c3_Ecc_Ins = New System.Data.DataColumn("T94c3_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c3_Ecc_Ins)
			
			
			dcT94c4_Ecc_Ins = New System.Data.DataColumn("T94c4_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c4_Ecc_Ins)
			
			
			dcT94c1 = New System.Data.DataColumn("T94c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c1)
			
			
			dcT94c2 = New System.Data.DataColumn("T94c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c2)
			
			
			dcT94c3 = New System.Data.DataColumn("T94c3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c3)
			
			
			dcT94c4 = New System.Data.DataColumn("T94c4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c4)
			
			
			dcT94c5 = New System.Data.DataColumn("T94c5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT94c5)
			
			
			dcT95c1_Ecc_Ins = New System.Data.DataColumn("T95c1_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c1_Ecc_Ins)
			
			
			dcT95c2_Ecc_Ins = New System.Data.DataColumn("T95c2_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c2_Ecc_Ins)
			
			
			dcT95c3_Ecc_Ins = New System.Data.DataColumn("T95c3_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c3_Ecc_Ins)
			
			
			dcT95c4_Ecc_Ins = New System.Data.DataColumn("T95c4_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c4_Ecc_Ins)
			
			
			dcT95c1 = New System.Data.DataColumn("T95c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c1)
			
			
			dcT95c2 = New System.Data.DataColumn("T95c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c2)
			
			
			dcT95c3 = New System.Data.DataColumn("T95c3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c3)
			
			
			dcT95c4 = New System.Data.DataColumn("T95c4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c4)
			
			
			dcT95c5 = New System.Data.DataColumn("T95c5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT95c5)
			
			
			dcT96c1_Ecc_Ins = New System.Data.DataColumn("T96c1_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c1_Ecc_Ins)
			
			
			dcT96c2_Ecc_Ins = New System.Data.DataColumn("T96c2_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c2_Ecc_Ins)
			
			
			dcT96c3_Ecc_Ins = New System.Data.DataColumn("T96c3_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c3_Ecc_Ins)
			
			
			dcT96c4_Ecc_Ins = New System.Data.DataColumn("T96c4_Ecc_Ins",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c4_Ecc_Ins)
			
			
			dcT96c1 = New System.Data.DataColumn("T96c1",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c1)
			
			
			dcT96c2 = New System.Data.DataColumn("T96c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c2)
			
			
			dcT96c3 = New System.Data.DataColumn("T96c3",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c3)
			
			
			dcT96c4 = New System.Data.DataColumn("T96c4",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c4)
			
			
			dcT96c5 = New System.Data.DataColumn("T96c5",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT96c5)
			
			
			' NumModCrypto is Int16 like the other NumMod columns and is placed after the T96
			' block.
			dcNumModCrypto = New System.Data.DataColumn("NumModCrypto",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcNumModCrypto)
			
			
			' TotImpDaVers_VIII is Int64, while the three Rata _VIII columns after it are Decimal.
			dcTotImpDaVers_VIII = New System.Data.DataColumn("TotImpDaVers_VIII",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcTotImpDaVers_VIII)
			
			
			' RataI_IS_VIII, RataII_2_VIII and RataIII_2_VIII are Decimal like the three _Nov
			' columns, and their row properties read through GetFieldDec rather than GetFieldlong.
			dcRataI_IS_VIII = New System.Data.DataColumn("RataI_IS_VIII",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataI_IS_VIII)
			
			
			dcRataII_2_VIII = New System.Data.DataColumn("RataII_2_VIII",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataII_2_VIII)
			
			
			dcRataIII_2_VIII = New System.Data.DataColumn("RataIII_2_VIII",GetType(System.Decimal),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcRataIII_2_VIII)
			
			
			dcAnnota1 = New System.Data.DataColumn("Annota1",GetType(System.String),Nothing, System.Data.MappingType.Element)
			' Each Annota column takes at most 60 characters; a note of 61 characters is refused
			' when it is stored in the cell.
			dcAnnota1.MaxLength = 60
			Me.Columns.Add(dcAnnota1)
			
			
			dcAnnota2 = New System.Data.DataColumn("Annota2",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcAnnota2.MaxLength = 60
			Me.Columns.Add(dcAnnota2)
			
			
			dcAnnota3 = New System.Data.DataColumn("Annota3",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcAnnota3.MaxLength = 60
			Me.Columns.Add(dcAnnota3)
			
			
			dcAnnota4 = New System.Data.DataColumn("Annota4",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcAnnota4.MaxLength = 60
			Me.Columns.Add(dcAnnota4)
			
			
			dcAnnota5 = New System.Data.DataColumn("Annota5",GetType(System.String),Nothing, System.Data.MappingType.Element)
			dcAnnota5.MaxLength = 60
			Me.Columns.Add(dcAnnota5)
			
			
			' T31DiCui and T32DiCui are appended after the Annota columns, so their ordinals come
			' late even though their names belong near T31 and T32; code that reads columns by
			' position must use these later ordinals.
			dcT31DiCui = New System.Data.DataColumn("T31DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT31DiCui)
			
			
			dcT32DiCui = New System.Data.DataColumn("T32DiCui",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT32DiCui)
			
			
			' Calc_T34 is Int16; its row setter, like that of Calc_T, refuses values other than 0
			' and 1.
			dcCalc_T34 = New System.Data.DataColumn("Calc_T34",GetType(System.Int16),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcCalc_T34)
			
			
			' T102EccImpSost and T102c2 are Int64 amounts added at the end of the amount columns,
			' after Calc_T34.
			dcT102EccImpSost = New System.Data.DataColumn("T102EccImpSost",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT102EccImpSost)
			
			
			dcT102c2 = New System.Data.DataColumn("T102c2",GetType(System.Int64),Nothing, System.Data.MappingType.Element)
			Me.Columns.Add(dcT102c2)
			
			
			dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc",GetType(System.String),Nothing, System.Data.MappingType.Element)
			' Sys_NumArc holds up to three characters and is the third part of the primary key, so
			' ADO.NET also refuses DBNull in it once the constraint below is added.
			dcSys_NumArc.MaxLength = 3
			Me.Columns.Add(dcSys_NumArc)
			
			
			dcSys_Identity = New System.Data.DataColumn("Sys_Identity",GetType(System.Int32),Nothing, System.Data.MappingType.Element)

			' Sys_Identity may not hold DBNull; the auto-increment settings below fill it for each
			' new row, so callers do not have to set it.
			dcSys_Identity.AllowDBNull=false
			' With seed 1 and step 1 the table hands out 1, 2, 3 and so on to its new rows; the
			' counter belongs to this column of this table, so a separately built table starts
			' again at 1.
			dcSys_Identity.AutoIncrement=True
			dcSys_Identity.AutoIncrementSeed=1
			dcSys_Identity.AutoIncrementStep=1
			Me.Columns.Add(dcSys_Identity)
			
			
			dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic",GetType(System.Int32),Nothing, System.Data.MappingType.Element)

			' Sys_NumDic may not be DBNull and has neither a default nor auto-increment, so a row
			' added without a value here raises NoNullAllowedException.
			dcSys_NumDic.AllowDBNull=false
			Me.Columns.Add(dcSys_NumDic)
			
   		
			' The final True makes this unique constraint the table's primary key, which Rows.Find
			' in FindByKey relies on and which makes its three columns non-nullable. Comparison
			' follows the table's CaseSensitive setting, False by default, so keys
			' ("ab","c","001") and ("AB","c","001") count as duplicates. The constraint must come
			' after the columns, since it refers to column objects already in Columns.
			Constraints.Add(New System.Data.UniqueConstraint("Uqc750_109", new DataColumn() {dcChiavePadre,dcChiaveCustom,dcSys_NumArc}, True))
		End Sub
		
		#End Region
		
		#Region "Default Columns"
		
			''' <summary>
			''' The *Column properties return the cached fields without any lookup; a field not yet
			''' bound by InitClass or InitVars comes back as Nothing, and the row accessors pass
			''' that result straight to the row indexer.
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
			
			''' <summary>
			''' ChiavePadreColumn, ChiaveCustomColumn and Sys_NumArcColumn are the three key
			''' columns, in the order FindByKey expects its arguments.
			''' </summary>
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
			''' Calc_TColumn gives the column object itself; writing row(Calc_TColumn) = 5 stores 5
			''' directly and never passes through the 0-or-1 check made by the Calc_T property
			''' setter.
			''' </summary>
			Public ReadOnly Property Calc_TColumn() As DataColumn
				Get
					Return dcCalc_T
				End Get
			End Property
			
			Public ReadOnly Property ForzaQuadroColumn() As DataColumn
				Get
					Return dcForzaQuadro
				End Get
			End Property
			
			Public ReadOnly Property T1DiCuiColumn() As DataColumn
				Get
					Return dcT1DiCui
				End Get
			End Property
			
			Public ReadOnly Property T1Column() As DataColumn
				Get
					Return dcT1
				End Get
			End Property
			
			Public ReadOnly Property T2DiCuiColumn() As DataColumn
				Get
					Return dcT2DiCui
				End Get
			End Property
			
			Public ReadOnly Property T2CostoRidColumn() As DataColumn
				Get
					Return dcT2CostoRid
				End Get
			End Property
			
			Public ReadOnly Property T2CostoAffColumn() As DataColumn
				Get
					Return dcT2CostoAff
				End Get
			End Property
			
			Public ReadOnly Property T2Column() As DataColumn
				Get
					Return dcT2
				End Get
			End Property
			
			Public ReadOnly Property T3MinusvColumn() As DataColumn
				Get
					Return dcT3Minusv
				End Get
			End Property
			
			Public ReadOnly Property T3Column() As DataColumn
				Get
					Return dcT3
				End Get
			End Property
			
			Public ReadOnly Property Calc_T4Column() As DataColumn
				Get
					Return dcCalc_T4
				End Get
			End Property
			
		#End Region
	End Class 
	

End Class 

Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

#Region "750_109DataTable"
    Partial Public Class _750_109DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' These column properties continue the same pattern. The table class is declared in
        ''' several partial blocks but compiles as one class, so each column property name may
        ''' appear only once across all of them.
        ''' </summary>
        Public ReadOnly Property T4Column() As DataColumn
            Get
                Return Me.dcT4
            End Get
        End Property

        Public ReadOnly Property T4AltroC2Column() As DataColumn
            Get
                Return Me.dcT4AltroC2
            End Get
        End Property

        Public ReadOnly Property T4AltroC3Column() As DataColumn
            Get
                Return Me.dcT4AltroC3
            End Get
        End Property

        Public ReadOnly Property T5DiCuiColumn() As DataColumn
            Get
                Return Me.dcT5DiCui
            End Get
        End Property

        Public ReadOnly Property T5Column() As DataColumn
            Get
                Return Me.dcT5
            End Get
        End Property

        Public ReadOnly Property T6Column() As DataColumn
            Get
                Return Me.dcT6
            End Get
        End Property

        Public ReadOnly Property T7Column() As DataColumn
            Get
                Return Me.dcT7
            End Get
        End Property

        Public ReadOnly Property T8Column() As DataColumn
            Get
                Return Me.dcT8
            End Get
        End Property

        Public ReadOnly Property T10Column() As DataColumn
            Get
                Return Me.dcT10
            End Get
        End Property

        Public ReadOnly Property T11Column() As DataColumn
            Get
                Return Me.dcT11
            End Get
        End Property


        Public ReadOnly Property T21DiCuiColumn() As DataColumn
            Get
                Return Me.dcT21DiCui
            End Get
        End Property

        Public ReadOnly Property T21DiCuiPartColumn() As DataColumn
            Get
                Return Me.dcT21DiCuiPart
            End Get
        End Property

        Public ReadOnly Property T21Column() As DataColumn
            Get
                Return Me.dcT21
            End Get
        End Property

        Public ReadOnly Property T22CostoAffColumn() As DataColumn
            Get
                Return Me.dcT22CostoAff
            End Get
        End Property

        Public ReadOnly Property T22BarColumn() As DataColumn
            Get
                Return Me.dcT22Bar
            End Get
        End Property

        Public ReadOnly Property T22DiCuiColumn() As DataColumn
            Get
                Return Me.dcT22DiCui
            End Get
        End Property

        Public ReadOnly Property T22DiCuiPartColumn() As DataColumn
            Get
                Return Me.dcT22DiCuiPart
            End Get
        End Property

        Public ReadOnly Property T22Column() As DataColumn
            Get
                Return Me.dcT22
            End Get
        End Property

        Public ReadOnly Property T23MinusvColumn() As DataColumn
            Get
                Return Me.dcT23Minusv
            End Get
        End Property

        Public ReadOnly Property T23Column() As DataColumn
            Get
                Return Me.dcT23
            End Get
        End Property

        Public ReadOnly Property Calc_T24Column() As DataColumn
            Get
                Return Me.dcCalc_T24
            End Get
        End Property

        Public ReadOnly Property T24Column() As DataColumn
            Get
                Return Me.dcT24
            End Get
        End Property

        Public ReadOnly Property T24AltroC2Column() As DataColumn
            Get
                Return Me.dcT24AltroC2
            End Get
        End Property

        Public ReadOnly Property T24AltroC3Column() As DataColumn
            Get
                Return Me.dcT24AltroC3
            End Get
        End Property

        Public ReadOnly Property T24AltroC4Column() As DataColumn
            Get
                Return Me.dcT24AltroC4
            End Get
        End Property

        Public ReadOnly Property T25DiCuiColumn() As DataColumn
            Get
                Return Me.dcT25DiCui
            End Get
        End Property

        Public ReadOnly Property T25Column() As DataColumn
            Get
                Return Me.dcT25
            End Get
        End Property

        Public ReadOnly Property T26Column() As DataColumn
            Get
                Return Me.dcT26
            End Get
        End Property

        Public ReadOnly Property T27Column() As DataColumn
            Get
                Return Me.dcT27
            End Get
        End Property

        Public ReadOnly Property T28Column() As DataColumn
            Get
                Return Me.dcT28
            End Get
        End Property

        Public ReadOnly Property T29Column() As DataColumn
            Get
                Return Me.dcT29
            End Get
        End Property

        Public ReadOnly Property T30Column() As DataColumn
            Get
                Return Me.dcT30
            End Get
        End Property

        Public ReadOnly Property T31Column() As DataColumn
            Get
                Return Me.dcT31
            End Get
        End Property

        Public ReadOnly Property T32BarColumn() As DataColumn
            Get
                Return Me.dcT32Bar
            End Get
        End Property

        Public ReadOnly Property T32Column() As DataColumn
            Get
                Return Me.dcT32
            End Get
        End Property

        Public ReadOnly Property T33MinusvColumn() As DataColumn
            Get
                Return Me.dcT33Minusv
            End Get
        End Property

        Public ReadOnly Property T33Column() As DataColumn
            Get
                Return Me.dcT33
            End Get
        End Property

        Public ReadOnly Property T34Column() As DataColumn
            Get
                Return Me.dcT34
            End Get
        End Property

        Public ReadOnly Property T35DiCuiColumn() As DataColumn
            Get
                Return Me.dcT35DiCui
            End Get
        End Property

        Public ReadOnly Property T35Column() As DataColumn
            Get
                Return Me.dcT35
            End Get
        End Property

        Public ReadOnly Property T36Column() As DataColumn
            Get
                Return Me.dcT36
            End Get
        End Property

        Public ReadOnly Property T37Column() As DataColumn
            Get
                Return Me.dcT37
            End Get
        End Property

        Public ReadOnly Property T38Column() As DataColumn
            Get
                Return Me.dcT38
            End Get
        End Property

        Public ReadOnly Property T39Column() As DataColumn
            Get
                Return Me.dcT39
            End Get
        End Property

        ''' <summary>
        ''' NumModSezIIIColumn refers to an Int16 column, so raw reads through it return a boxed
        ''' Short, or DBNull for a cell never set.
        ''' </summary>
        Public ReadOnly Property NumModSezIIIColumn() As DataColumn
            Get
                Return Me.dcNumModSezIII
            End Get
        End Property

        Public ReadOnly Property T63MinusvColumn() As DataColumn
            Get
                Return Me.dcT63Minusv
            End Get
        End Property

        Public ReadOnly Property T63PlusvColumn() As DataColumn
            Get
                Return Me.dcT63Plusv
            End Get
        End Property

        Public ReadOnly Property T64_1Column() As DataColumn
            Get
                Return Me.dcT64_1
            End Get
        End Property

        Public ReadOnly Property T64_2Column() As DataColumn
            Get
                Return Me.dcT64_2
            End Get
        End Property

        Public ReadOnly Property T64_3Column() As DataColumn
            Get
                Return Me.dcT64_3
            End Get
        End Property

        Public ReadOnly Property T64_4Column() As DataColumn
            Get
                Return Me.dcT64_4
            End Get
        End Property

        Public ReadOnly Property T66Column() As DataColumn
            Get
                Return Me.dcT66
            End Get
        End Property

        Public ReadOnly Property T67Column() As DataColumn
            Get
                Return Me.dcT67
            End Get
        End Property

        Public ReadOnly Property T81DiCuiColumn() As DataColumn
            Get
                Return Me.dcT81DiCui
            End Get
        End Property

        Public ReadOnly Property T81Column() As DataColumn
            Get
                Return Me.dcT81
            End Get
        End Property

        Public ReadOnly Property T82DiCuiColumn() As DataColumn
            Get
                Return Me.dcT82DiCui
            End Get
        End Property

        Public ReadOnly Property T82Column() As DataColumn
            Get
                Return Me.dcT82
            End Get
        End Property

        Public ReadOnly Property T83_CostoColumn() As DataColumn
            Get
                Return Me.dcT83_Costo

            End Get
        End Property

        Public ReadOnly Property T83DiCuiColumn() As DataColumn
            Get
                Return Me.dcT83DiCui
            End Get
        End Property


        Public ReadOnly Property T83Column() As DataColumn
            Get
                Return Me.dcT83
            End Get
        End Property

        Public ReadOnly Property T84DiCuiColumn() As DataColumn
            Get
                Return Me.dcT84DiCui
            End Get
        End Property

        Public ReadOnly Property T84Column() As DataColumn
            Get
                Return Me.dcT84
            End Get
        End Property

        Public ReadOnly Property T85MinusvColumn() As DataColumn
            Get
                Return Me.dcT85Minusv
            End Get
        End Property

        Public ReadOnly Property T85Column() As DataColumn
            Get
                Return Me.dcT85
            End Get
        End Property

        Public ReadOnly Property Calc_T86Column() As DataColumn
            Get
                Return Me.dcCalc_T86
            End Get
        End Property


        Public ReadOnly Property T86Column() As DataColumn
            Get
                Return Me.dcT86
            End Get
        End Property

        Public ReadOnly Property T87Column() As DataColumn
            Get
                Return Me.dcT87
            End Get
        End Property

        Public ReadOnly Property T87TrustColumn() As DataColumn
            Get
                Return Me.dcT87Trust
            End Get
        End Property

        Public ReadOnly Property T88Column() As DataColumn
            Get
                Return Me.dcT88
            End Get
        End Property


        Public ReadOnly Property T103EccImpSostColumn() As DataColumn
            Get
                Return Me.dcT103EccImpSost
            End Get
        End Property

        Public ReadOnly Property T103c1Column() As DataColumn
            Get
                Return Me.dcT103c1
            End Get
        End Property

        Public ReadOnly Property T103c2Column() As DataColumn
            Get
                Return Me.dcT103c2
            End Get
        End Property

        Public ReadOnly Property T104Column() As DataColumn
            Get
                Return Me.dcT104
            End Get
        End Property

        Public ReadOnly Property NumModPartRColumn() As DataColumn
            Get
                Return Me.dcNumModPartR
            End Get
        End Property

        Public ReadOnly Property TotImpostaDaVersColumn() As DataColumn
            Get
                Return Me.dcTotImpostaDaVers
            End Get
        End Property

        ''' <summary>
        ''' RataI_NovColumn and the other Rata column properties refer to Decimal columns; raw reads
        ''' through them return a boxed Decimal or DBNull.
        ''' </summary>
        Public ReadOnly Property RataI_NovColumn() As DataColumn
            Get
                Return Me.dcRataI_Nov
            End Get
        End Property

        Public ReadOnly Property RataII_NovColumn() As DataColumn
            Get
                Return Me.dcRataII_Nov
            End Get
        End Property

        Public ReadOnly Property RataIII_NovColumn() As DataColumn
            Get
                Return Me.dcRataIII_Nov
            End Get
        End Property


        Public ReadOnly Property Calc_T_MinusColumn() As DataColumn
            Get
                Return Me.dcCalc_T_Minus
            End Get
        End Property

        Public ReadOnly Property T92c1_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT92c1_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T92c2_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT92c2_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T92c3_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT92c3_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T92c4_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT92c4_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T92c1Column() As DataColumn
            Get
                Return Me.dcT92c1
            End Get
        End Property

        Public ReadOnly Property T92c2Column() As DataColumn
            Get
                Return Me.dcT92c2
            End Get
        End Property

        Public ReadOnly Property T92c3Column() As DataColumn
            Get
                Return Me.dcT92c3
            End Get
        End Property

        Public ReadOnly Property T92c4Column() As DataColumn
            Get
                Return Me.dcT92c4
            End Get
        End Property

        Public ReadOnly Property T92c5Column() As DataColumn
            Get
                Return Me.dcT92c5
            End Get
        End Property


        Public ReadOnly Property T93c1_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT93c1_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T93c2_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT93c2_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T93c3_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT93c3_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T93c4_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT93c4_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T93c1Column() As DataColumn
            Get
                Return Me.dcT93c1
            End Get
        End Property

        Public ReadOnly Property T93c2Column() As DataColumn
            Get
                Return Me.dcT93c2
            End Get
        End Property

        Public ReadOnly Property T93c3Column() As DataColumn
            Get
                Return Me.dcT93c3
            End Get
        End Property

        Public ReadOnly Property T93c4Column() As DataColumn
            Get
                Return Me.dcT93c4
            End Get
        End Property

        Public ReadOnly Property T93c5Column() As DataColumn
            Get
                Return Me.dcT93c5
            End Get
        End Property


        Public ReadOnly Property T94c1_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT94c1_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T94c2_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT94c2_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T94c3_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT94c3_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T94c4_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT94c4_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T94c1Column() As DataColumn
            Get
                Return Me.dcT94c1
            End Get
        End Property

        Public ReadOnly Property T94c2Column() As DataColumn
            Get
                Return Me.dcT94c2
            End Get
        End Property

        Public ReadOnly Property T94c3Column() As DataColumn
            Get
                Return Me.dcT94c3
            End Get
        End Property

        Public ReadOnly Property T94c4Column() As DataColumn
            Get
                Return Me.dcT94c4
            End Get
        End Property

        Public ReadOnly Property T94c5Column() As DataColumn
            Get
                Return Me.dcT94c5
            End Get
        End Property


        Public ReadOnly Property T95c1_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT95c1_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T95c2_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT95c2_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T95c3_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT95c3_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T95c4_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT95c4_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T95c1Column() As DataColumn
            Get
                Return Me.dcT95c1
            End Get
        End Property

        Public ReadOnly Property T95c2Column() As DataColumn
            Get
                Return Me.dcT95c2
            End Get
        End Property

        Public ReadOnly Property T95c3Column() As DataColumn
            Get
                Return Me.dcT95c3
            End Get
        End Property

        Public ReadOnly Property T95c4Column() As DataColumn
            Get
                Return Me.dcT95c4
            End Get
        End Property

        Public ReadOnly Property T95c5Column() As DataColumn
            Get
                Return Me.dcT95c5
            End Get
        End Property


        Public ReadOnly Property T96c1_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT96c1_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T96c2_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT96c2_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T96c3_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT96c3_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T96c4_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT96c4_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T96c1Column() As DataColumn
            Get
                Return Me.dcT96c1
            End Get
        End Property

        Public ReadOnly Property T96c2Column() As DataColumn
            Get
                Return Me.dcT96c2
            End Get
        End Property

        Public ReadOnly Property T96c3Column() As DataColumn
            Get
                Return Me.dcT96c3
            End Get
        End Property

        Public ReadOnly Property T96c4Column() As DataColumn
            Get
                Return Me.dcT96c4
            End Get
        End Property

        Public ReadOnly Property T96c5Column() As DataColumn
            Get
                Return Me.dcT96c5
            End Get
        End Property


        Public ReadOnly Property NumModCryptoColumn() As DataColumn
            Get
                Return Me.dcNumModCrypto
            End Get
        End Property

        Public ReadOnly Property TotImpDaVers_VIIIColumn() As DataColumn
            Get
                Return Me.dcTotImpDaVers_VIII
            End Get
        End Property

        Public ReadOnly Property RataI_IS_VIIIColumn() As DataColumn
            Get
                Return Me.dcRataI_IS_VIII
            End Get
        End Property

        Public ReadOnly Property RataII_2_VIIIColumn() As DataColumn
            Get
                Return Me.dcRataII_2_VIII
            End Get
        End Property

        Public ReadOnly Property RataIII_2_VIIIColumn() As DataColumn
            Get
                Return Me.dcRataIII_2_VIII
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


        Public ReadOnly Property T31DiCuiColumn() As DataColumn
            Get
                Return Me.dcT31DiCui
            End Get

        End Property

        Public ReadOnly Property T32DiCuiColumn() As DataColumn
            Get
                Return Me.dcT32DiCui
            End Get

        End Property

        Public ReadOnly Property Calc_T34Column() As DataColumn
            Get
                Return Me.dcCalc_T34
            End Get
        End Property

        Public ReadOnly Property T102EccImpSostColumn() As DataColumn
            Get
                Return Me.dcT102EccImpSost
            End Get
        End Property

        Public ReadOnly Property T102c2Column() As DataColumn
            Get
                Return Me.dcT102c2
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArcColumn is the third key column and belongs with ChiavePadreColumn and
        ''' ChiaveCustomColumn whenever a key is built by hand.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        ''' <summary>
        ''' Sys_IdentityColumn is the auto-numbered column, whose values the table assigns from 1
        ''' upward.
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
        ''' Count is the size of Rows, which still includes rows marked Deleted until AcceptChanges
        ''' removes them, so it can exceed the number of live rows.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes into Rows by position and casts to the typed row; the cast holds because
        ''' NewRowFromBuilder creates every row of this table as _750_109Row. An index below 0, or
        ''' equal to or above Count, throws IndexOutOfRangeException, and a row marked Deleted is
        ''' returned as it is.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_109Row
            Get
                Return CType(Me.Rows(index), _750_109Row)
            End Get
        End Property


        ''' <summary>
        ''' MyBase.Clone returns the structure only, meaning columns and constraints with no rows,
        ''' created as this same typed class, which is why the CType below succeeds.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_109DataTable = CType(MyBase.Clone, _750_109DataTable)
            ' InitVars is run on the copy so that bridator column fields refer to the clone's own
            ' columns. It does not reuse the columns of the table it was cloned from. Without
            ' this, the copy's column properties would not be set up for the new table.
            cln.InitVars()
            ' The copy belongs to no data set; adding it to the data set that holds the original
            ' would need a different table name.
            Return cln
        End Function


        ''' <summary>
        ''' Creates a detached typed row carrying the table's columns and defaults. It is not in
        ''' Rows until it is passed to Add_750_109Row, and Sys_NumDic must be set before that.
        ''' </summary>
        Public Function New_750_109Row() As _750_109Row
            ' The CType cannot fail, because NewRow builds each row through NewRowFromBuilder
            ' below.
            Return CType(Me.NewRow, _750_109Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once instead of marking it Deleted, so the
        ''' table keeps no record of the deletion in its changes; the row's own Delete keeps that
        ''' record.
        ''' </summary>
        Public Sub Remove_750_109Row(ByVal row As _750_109Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rows.Add checks the row on the way in: an unset Sys_NumDic raises
        ''' NoNullAllowedException, a repeated three-part key raises ConstraintException, and a row
        ''' already in this or another table raises ArgumentException.
        ''' </summary>
        Public Sub Add_750_109Row(ByVal row As _750_109Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumeration walks Rows directly and yields rows that are all _750_109Row; adding or
        ''' removing rows during a For Each over the table throws InvalidOperationException.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' ADO.NET calls this for every new row, including rows from NewRow and rows created while
        ''' loading data, so the casts in Item, New_750_109Row and FindByKey hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_109Row(builder)
        End Function


        ''' <summary>
        ''' Tells ADO.NET which class to use when it creates row arrays, so arrays returned by
        ''' Select hold _750_109Row elements and can be cast to that array type.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_109Row)
        End Function


        ''' <summary>
        ''' A row is looked up by bridator full three-part key. Passing two parts or reordering them does
        ''' not find a partial match.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_109Row
            ' Rows.Find uses the primary key and returns Nothing when no row matches; on a table
            ' with no primary key it throws MissingPrimaryKeyException. Arguments follow key
            ' order, so FindByKey("A", "B", "001") finds the row whose ChiavePadre is A,
            ' ChiaveCustom B and Sys_NumArc 001, and by default letter case is ignored in the
            ' match.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_109Row)
        End Function

    End Class
#End Region

#Region "750_109Row"
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_109Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Called from NewRowFromBuilder with the builder that ADO.NET supplies; being Friend, it
        ''' cannot be called from other assemblies.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            ' Visual Basic requires the base constructor call first; only after it has run does
            ' Me.Table refer to the table that created the row.
            MyBase.New(rb)
            ' The owning table is cached once at construction, so every accessor reaches bridator
            ' column through dt750_109 without casting Table again. A row always belongs to the
            ' table that built it, so this reference stays valid even after the row is removed.
            Me.dt750_109 = CType(Me.Table, _750_109DataTable)
        End Sub


        ''' <summary>
        ''' Every accessor follows the same form: the current cell value, read through the row
        ''' indexer with the column object, goes with the column name to a GetField helper to
        ''' produce the typed result, or to SetField together with the new value.
        ''' </summary>
        Public Property [FLAG]() As String
            Get
                ' Reading the cell through the indexer fails with DeletedRowInaccessibleException
                ' on a row marked Deleted, and fails on its argument if the column field is still
                ' Nothing.
                Return Me.GetFieldString(Me(Me.dt750_109.FLAGColumn), Me.dt750_109.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter reads the old cell value first, so the same Deleted-row rule applies
                ' to writes; the new value reaches SetField as given, and the column's
                ' one-character limit applies when a value is stored in the cell.
                Me.SetField(Of String)(Me(Me.dt750_109.FLAGColumn), value, Me.dt750_109.FLAGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatVar and OraVar are plain String accessors; their six- and four-character limits come
        ''' only from the columns, not from these properties.
        ''' </summary>
        Public Property [DatVar]() As String
            Get
                ' GetFieldString receives the cell's current value, which is DBNull when DatVar
                ' has never been set, and turns it into the String that the property returns.
                Return Me.GetFieldString(Me(Me.dt750_109.DatVarColumn), Me.dt750_109.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.DatVarColumn), value, Me.dt750_109.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property [OraVar]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.OraVarColumn), Me.dt750_109.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.OraVarColumn), value, Me.dt750_109.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property [FlagEdit]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.FlagEditColumn), Me.dt750_109.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.FlagEditColumn), value, Me.dt750_109.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre is part of the primary key, so changing it on a row already in the table is
        ''' checked against the other rows, and a value that produces an existing key raises
        ''' ConstraintException.
        ''' </summary>
        Public Property [ChiavePadre]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.ChiavePadreColumn), Me.dt750_109.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.ChiavePadreColumn), value, Me.dt750_109.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiaveCustom is the second key part, and changing it triggers the same duplicate-key
        ''' check as ChiavePadre.
        ''' </summary>
        Public Property [ChiaveCustom]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.ChiaveCustomColumn), Me.dt750_109.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.ChiaveCustomColumn), value, Me.dt750_109.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Calc_T is a Short property without a sign-flag overload, read through GetFieldShort.
        ''' </summary>
        Public Property [Calc_T]() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_109.Calc_TColumn), Me.dt750_109.Calc_TColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Short.ToString never produces a pipe character, so the Contains test passes only
                ' for "0" and "1": 1 is stored, while 2, -1 and 10 are refused, since "10" does
                ' not occur inside "0|1".
                If Not ("0|1").Contains(value.ToString) Then
                    ' A refused value shows a modal message box and is dropped without raising an
                    ' exception, so the assignment looks successful to the caller while the cell
                    ' keeps its previous value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_T della tabella 750_109", value.ToString))
                Else
                    ' Only the accepted values 0 and 1 reach SetField.
                    Me.SetField(Of Short)(Me(Me.dt750_109.Calc_TColumn), value, Me.dt750_109.Calc_TColumn.ColumnName)
                End If

            End Set
        End Property

        ''' <summary>
        ''' ForzaQuadro is a one-character String read and written without any value check in the
        ''' property.
        ''' </summary>
        Public Property [ForzaQuadro]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.ForzaQuadroColumn), Me.dt750_109.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.ForzaQuadroColumn), value, Me.dt750_109.ForzaQuadroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Long amount properties come in pairs, and this plain form passes False as the sign flag.
        ''' With Option Strict Off, a Decimal or Double assigned here is first converted to Long
        ''' with banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Public Property [T1DiCui]() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T1DiCuiColumn), Me.dt750_109.T1DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_109.T1DiCuiColumn), value, Me.dt750_109.T1DiCuiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The overload reads the same cell and forwards the caller's flag, so T1DiCui and
        ''' T1DiCui(False) give identical results and only True can differ.
        ''' </summary>
        Public ReadOnly Property [T1DiCui](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T1DiCuiColumn), Me.dt750_109.T1DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T1 and T1DiCui are separate Int64 columns; writing one leaves the other unchanged.
        ''' </summary>
        Public Property [T1]() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T1Column), Me.dt750_109.T1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The old T1 value is read before writing and handed to SetField along with the
                ' new one.
                Me.SetField(Of Long)(Me(Me.dt750_109.T1Column), value, Me.dt750_109.T1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [T1](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T1Column), Me.dt750_109.T1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [T2DiCui]() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T2DiCuiColumn), Me.dt750_109.T2DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_109.T2DiCuiColumn), value, Me.dt750_109.T2DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [T2DiCui](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T2DiCuiColumn), Me.dt750_109.T2DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T2CostoRid and T2CostoAff are String properties without a sign-flag overload, matching
        ''' their one-character String columns.
        ''' </summary>
        Public Property [T2CostoRid]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.T2CostoRidColumn), Me.dt750_109.T2CostoRidColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.T2CostoRidColumn), value, Me.dt750_109.T2CostoRidColumn.ColumnName)
            End Set
        End Property

        Public Property [T2CostoAff]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.T2CostoAffColumn), Me.dt750_109.T2CostoAffColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.T2CostoAffColumn), value, Me.dt750_109.T2CostoAffColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' T2 follows the Long pair pattern, and its read-only overload below uses the same column
        ''' and name.
        ''' </summary>
        Public Property [T2]() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T2Column), Me.dt750_109.T2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_109.T2Column), value, Me.dt750_109.T2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [T2](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T2Column), Me.dt750_109.T2Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class
#End Region

End Class

Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_109Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Amounts are held as Int64. The plain getter always passes False as the sign flag. The
        ''' setter stores Value as given and applies no sign handling of bridator own.
        ''' </summary>
        Public Property T24() As Int64
            Get 
                ' The Int64 declared here and the Long used in other blocks are the same type, so
                ' these properties behave exactly like the Long pairs elsewhere in the row.
                Return GetFieldlong(Me.Item(Me.dt750_109.T24Column), Me.dt750_109.T24Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T24Column), Value, Me.dt750_109.T24Column.ColumnName)
            End Set 
        End Property 

        ''' <summary>
        ''' T24(True) differs from T24 only in the flag forwarded to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property T24(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24Column), Me.dt750_109.T24Column.ColumnName, bolNegative)
            End Get
        End Property 

        ''' <summary>
        ''' T24AltroC2, T24AltroC3 and T24AltroC4 each have their own Int64 column and the same
        ''' read/write and read-only pair as T24.
        ''' </summary>
        Public Property T24AltroC2() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC2Column), Me.dt750_109.T24AltroC2Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T24AltroC2Column), Value, Me.dt750_109.T24AltroC2Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T24AltroC2(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC2Column), Me.dt750_109.T24AltroC2Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T24AltroC3() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC3Column), Me.dt750_109.T24AltroC3Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T24AltroC3Column), Value, Me.dt750_109.T24AltroC3Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T24AltroC3(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC3Column), Me.dt750_109.T24AltroC3Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T24AltroC4() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC4Column), Me.dt750_109.T24AltroC4Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T24AltroC4Column), Value, Me.dt750_109.T24AltroC4Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T24AltroC4(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC4Column), Me.dt750_109.T24AltroC4Column.ColumnName, bolNegative)
            End Get
        End Property 

        ''' <summary>
        ''' T25DiCui and T25 are separate columns, as are T33Minusv and T33, and T35DiCui and T35.
        ''' Setting either member of a pair writes only bridator own cell, so this row keeps no relation
        ''' between them.
        ''' </summary>
        Public Property T25DiCui() As Int64
            Get 
                ' Me.Item(column) here is the same row indexer that other blocks write as
                ' Me(column), so the helper receives the current cell value in both styles.
                Return GetFieldlong(Me.Item(Me.dt750_109.T25DiCuiColumn), Me.dt750_109.T25DiCuiColumn.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T25DiCuiColumn), Value, Me.dt750_109.T25DiCuiColumn.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T25DiCui(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T25DiCuiColumn), Me.dt750_109.T25DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T25() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T25Column), Me.dt750_109.T25Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T25Column), Value, Me.dt750_109.T25Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T25(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T25Column), Me.dt750_109.T25Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T26() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T26Column), Me.dt750_109.T26Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T26Column), Value, Me.dt750_109.T26Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T26(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T26Column), Me.dt750_109.T26Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T27() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T27Column), Me.dt750_109.T27Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T27Column), Value, Me.dt750_109.T27Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T27(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T27Column), Me.dt750_109.T27Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T28() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T28Column), Me.dt750_109.T28Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T28Column), Value, Me.dt750_109.T28Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T28(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T28Column), Me.dt750_109.T28Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T29() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T29Column), Me.dt750_109.T29Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T29Column), Value, Me.dt750_109.T29Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T29(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T29Column), Me.dt750_109.T29Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T30() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T30Column), Me.dt750_109.T30Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T30Column), Value, Me.dt750_109.T30Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T30(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T30Column), Me.dt750_109.T30Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T31() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T31Column), Me.dt750_109.T31Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T31Column), Value, Me.dt750_109.T31Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T31(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T31Column), Me.dt750_109.T31Column.ColumnName, bolNegative)
            End Get
        End Property 

        ''' <summary>
        ''' T32Bar is a String property without an overload, and its one-character limit is left to
        ''' its column.
        ''' </summary>
        Public Property T32Bar() As String
            Get 
                Return GetFieldString(Me.Item(Me.dt750_109.T32BarColumn), Me.dt750_109.T32BarColumn.ColumnName)
            End Get
            Set(Value as String ) 
                SetField(Me.Item(Me.dt750_109.T32BarColumn), Value, Me.dt750_109.T32BarColumn.ColumnName)
            End Set 
        End Property 

        Public Property T32() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T32Column), Me.dt750_109.T32Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T32Column), Value, Me.dt750_109.T32Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T32(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T32Column), Me.dt750_109.T32Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T33Minusv() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T33MinusvColumn), Me.dt750_109.T33MinusvColumn.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T33MinusvColumn), Value, Me.dt750_109.T33MinusvColumn.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T33Minusv(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T33MinusvColumn), Me.dt750_109.T33MinusvColumn.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T33() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T33Column), Me.dt750_109.T33Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T33Column), Value, Me.dt750_109.T33Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T33(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T33Column), Me.dt750_109.T33Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T34() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T34Column), Me.dt750_109.T34Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T34Column), Value, Me.dt750_109.T34Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T34(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T34Column), Me.dt750_109.T34Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T35DiCui() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T35DiCuiColumn), Me.dt750_109.T35DiCuiColumn.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T35DiCuiColumn), Value, Me.dt750_109.T35DiCuiColumn.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T35DiCui(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T35DiCuiColumn), Me.dt750_109.T35DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T35() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T35Column), Me.dt750_109.T35Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T35Column), Value, Me.dt750_109.T35Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T35(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T35Column), Me.dt750_109.T35Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T36() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T36Column), Me.dt750_109.T36Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T36Column), Value, Me.dt750_109.T36Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T36(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T36Column), Me.dt750_109.T36Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T37() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T37Column), Me.dt750_109.T37Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T37Column), Value, Me.dt750_109.T37Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T37(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T37Column), Me.dt750_109.T37Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T38() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T38Column), Me.dt750_109.T38Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T38Column), Value, Me.dt750_109.T38Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T38(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T38Column), Me.dt750_109.T38Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T39() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T39Column), Me.dt750_109.T39Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T39Column), Value, Me.dt750_109.T39Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T39(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T39Column), Me.dt750_109.T39Column.ColumnName, bolNegative)
            End Get
        End Property 

        ''' <summary>
        ''' NumModSezIII uses GetFieldShort and has no sign-flag overload, unlike the Int64 amounts
        ''' around it.
        ''' </summary>
        Public Property NumModSezIII() As Int16
            Get 
                Return GetFieldShort(Me.Item(Me.dt750_109.NumModSezIIIColumn), Me.dt750_109.NumModSezIIIColumn.ColumnName)
            End Get
            Set(Value as Int16) 
                SetField(Me.Item(Me.dt750_109.NumModSezIIIColumn), Value, Me.dt750_109.NumModSezIIIColumn.ColumnName)
            End Set 
        End Property 

        ''' <summary>
        ''' The read/write form of T63Minusv is declared here and its sign-flag overload in the next
        ''' partial block; Visual Basic merges the blocks into one class, so the two still overload
        ''' each other.
        ''' </summary>
        Public Property T63Minusv() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T63MinusvColumn), Me.dt750_109.T63MinusvColumn.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T63MinusvColumn), Value, Me.dt750_109.T63MinusvColumn.ColumnName)
            End Set 
        End Property 


    End Class 


End Class

Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_109Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Completes the T63Minusv pair begun in the previous block and forwards the sign flag
        ''' unchanged.
        ''' </summary>
        Public ReadOnly Property T63Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T63MinusvColumn), Me.dt750_109.T63MinusvColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T63Plusv is independent of T63Minusv: each has its own Int64 column, and nothing in the
        ''' row keeps the two consistent.
        ''' </summary>
        Public Property T63Plusv() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T63PlusvColumn), Me.dt750_109.T63PlusvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T63PlusvColumn), value, Me.dt750_109.T63PlusvColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T63Plusv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T63PlusvColumn), Me.dt750_109.T63PlusvColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T64_1 to T64_4 are four separate Int64 columns, each with the plain form and the
        ''' sign-flag form.
        ''' </summary>
        Public Property T64_1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_1Column), Me.dt750_109.T64_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T64_1Column), value, Me.dt750_109.T64_1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_1Column), Me.dt750_109.T64_1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64_2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_2Column), Me.dt750_109.T64_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T64_2Column), value, Me.dt750_109.T64_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_2Column), Me.dt750_109.T64_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64_3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_3Column), Me.dt750_109.T64_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T64_3Column), value, Me.dt750_109.T64_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_3Column), Me.dt750_109.T64_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64_4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_4Column), Me.dt750_109.T64_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T64_4Column), value, Me.dt750_109.T64_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_4Column), Me.dt750_109.T64_4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T66 and T67 follow the same pair pattern, each over its own Int64 column with False as
        ''' the default flag.
        ''' </summary>
        Public Property T66() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T66Column), Me.dt750_109.T66Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T66Column), value, Me.dt750_109.T66Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T66(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T66Column), Me.dt750_109.T66Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T67() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T67Column), Me.dt750_109.T67Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T67Column), value, Me.dt750_109.T67Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T67(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T67Column), Me.dt750_109.T67Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T81DiCui to T85 are Int64 amount pairs, apart from T83_Costo among them, which is a
        ''' String without an overload.
        ''' </summary>
        Public Property T81DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T81DiCuiColumn), Me.dt750_109.T81DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T81DiCuiColumn), value, Me.dt750_109.T81DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T81DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T81DiCuiColumn), Me.dt750_109.T81DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T81() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T81Column), Me.dt750_109.T81Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T81Column), value, Me.dt750_109.T81Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T81(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T81Column), Me.dt750_109.T81Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T82DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T82DiCuiColumn), Me.dt750_109.T82DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T82DiCuiColumn), value, Me.dt750_109.T82DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T82DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T82DiCuiColumn), Me.dt750_109.T82DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T82() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T82Column), Me.dt750_109.T82Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T82Column), value, Me.dt750_109.T82Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T82(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T82Column), Me.dt750_109.T82Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T83_Costo is a one-character String, read through GetFieldString and written without a
        ''' check in the property.
        ''' </summary>
        Public Property T83_Costo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.T83_CostoColumn), Me.dt750_109.T83_CostoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_109.T83_CostoColumn), value, Me.dt750_109.T83_CostoColumn.ColumnName)
            End Set
        End Property

        Public Property T83DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T83DiCuiColumn), Me.dt750_109.T83DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T83DiCuiColumn), value, Me.dt750_109.T83DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T83DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T83DiCuiColumn), Me.dt750_109.T83DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T83() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T83Column), Me.dt750_109.T83Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T83Column), value, Me.dt750_109.T83Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T83(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T83Column), Me.dt750_109.T83Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T84DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T84DiCuiColumn), Me.dt750_109.T84DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T84DiCuiColumn), value, Me.dt750_109.T84DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T84DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T84DiCuiColumn), Me.dt750_109.T84DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T84() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T84Column), Me.dt750_109.T84Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T84Column), value, Me.dt750_109.T84Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T84(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T84Column), Me.dt750_109.T84Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T85Minusv() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T85MinusvColumn), Me.dt750_109.T85MinusvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T85MinusvColumn), value, Me.dt750_109.T85MinusvColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T85Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T85MinusvColumn), Me.dt750_109.T85MinusvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T85() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T85Column), Me.dt750_109.T85Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T85Column), value, Me.dt750_109.T85Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T85(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T85Column), Me.dt750_109.T85Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Calc_T86 is an Int16 column like Calc_T, but this setter stores any Short without the
        ''' 0-or-1 test, so 5 is written as given.
        ''' </summary>
        Public Property Calc_T86() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_109.Calc_T86Column), Me.dt750_109.Calc_T86Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dt750_109.Calc_T86Column), value, Me.dt750_109.Calc_T86Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' T86 is the Int64 amount next to Calc_T86, and the two are stored separately.
        ''' </summary>
        Public Property T86() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T86Column), Me.dt750_109.T86Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T86Column), value, Me.dt750_109.T86Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T86(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T86Column), Me.dt750_109.T86Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T87() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T87Column), Me.dt750_109.T87Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T87Column), value, Me.dt750_109.T87Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T87(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T87Column), Me.dt750_109.T87Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This has the same pair shape as T87 but bridator own column. Writing T87 does not touch
        ''' T87Trust.
        ''' </summary>
        Public Property T87Trust() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T87TrustColumn), Me.dt750_109.T87TrustColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T87TrustColumn), value, Me.dt750_109.T87TrustColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T87Trust(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T87TrustColumn), Me.dt750_109.T87TrustColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T88 closes the group that starts with T81 and uses the usual Long pair.
        ''' </summary>
        Public Property T88() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T88Column), Me.dt750_109.T88Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T88Column), value, Me.dt750_109.T88Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T88(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T88Column), Me.dt750_109.T88Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T103EccImpSost is an Int64 amount; T102EccImpSost, defined further on, has the same
        ''' shape over a separate column.
        ''' </summary>
        Public Property T103EccImpSost() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T103EccImpSostColumn), Me.dt750_109.T103EccImpSostColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T103EccImpSostColumn), value, Me.dt750_109.T103EccImpSostColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T103EccImpSost(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T103EccImpSostColumn), Me.dt750_109.T103EccImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_109Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This is the read/write form for a line amount. Bridator getter always reads with the negative
        ''' flag False, so use the parameterised overload when negatives must be handled otherwise.
        ''' </summary>
        Public Property T103c1 As Long
            Get
                ' This block omits Me before dt750_109 and the helpers; the names still resolve to
                ' the row's own members, so behaviour matches the blocks that write Me.
                Return GetFieldlong(Me(dt750_109.T103c1Column), dt750_109.T103c1Column.ColumnName, False)
            End Get
            Set
                ' A Set with no parameter list receives the new value in the implicit parameter
                ' named Value, typed as the property's Long.
                SetField(Me(dt750_109.T103c1Column), value, dt750_109.T103c1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' VB overloads the property by bridator parameter. This read-only form lets the caller choose
        ''' how GetFieldlong treats a negative stored value, while plain T103c1 always passes False.
        ''' The same cell can therefore read differently through the two forms when the flag is
        ''' True.
        ''' </summary>
        Public ReadOnly Property T103c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T103c1Column), dt750_109.T103c1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T103c2 pairs with T103c1 by name, but each has its own Int64 column.
        ''' </summary>
        Public Property T103c2 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T103c2Column), dt750_109.T103c2Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T103c2Column), value, dt750_109.T103c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T103c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T103c2Column), dt750_109.T103c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T104 follows the same Long pair pattern over its own column.
        ''' </summary>
        Public Property T104 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T104Column), dt750_109.T104Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T104Column), value, dt750_109.T104Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T104(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T104Column), dt750_109.T104Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' NumModPartR is Short, read through GetFieldShort and without a sign-flag overload; a
        ''' value outside -32768 to 32767 fails on conversion before the setter body runs.
        ''' </summary>
        Public Property NumModPartR As Short
            Get
                Return GetFieldShort(Me(dt750_109.NumModPartRColumn), dt750_109.NumModPartRColumn.ColumnName)
            End Get
            Set
                SetField(Me(dt750_109.NumModPartRColumn), value, dt750_109.NumModPartRColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Nothing here links TotImpostaDaVers to the RataI_Nov, RataII_Nov and RataIII_Nov
        ''' columns; each is written separately.
        ''' </summary>
        Public Property TotImpostaDaVers As Long
            Get
                Return GetFieldlong(Me(dt750_109.TotImpostaDaVersColumn), dt750_109.TotImpostaDaVersColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.TotImpostaDaVersColumn), value, dt750_109.TotImpostaDaVersColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotImpostaDaVers(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.TotImpostaDaVersColumn), dt750_109.TotImpostaDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' RataI_Nov reads through GetFieldDec, matching its Decimal column, and the setter passes
        ''' the Decimal unchanged, so fractional values reach SetField.
        ''' </summary>
        Public Property RataI_Nov As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataI_NovColumn), dt750_109.RataI_NovColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.RataI_NovColumn), value, dt750_109.RataI_NovColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The Decimal overload forwards the sign flag to GetFieldDec just as the Long overloads
        ''' forward it to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property RataI_Nov(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataI_NovColumn), dt750_109.RataI_NovColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' RataII_Nov and RataIII_Nov repeat the Decimal pair of RataI_Nov, each over its own
        ''' column.
        ''' </summary>
        Public Property RataII_Nov As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataII_NovColumn), dt750_109.RataII_NovColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.RataII_NovColumn), value, dt750_109.RataII_NovColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataII_Nov(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataII_NovColumn), dt750_109.RataII_NovColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataIII_Nov As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataIII_NovColumn), dt750_109.RataIII_NovColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.RataIII_NovColumn), value, dt750_109.RataIII_NovColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIII_Nov(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_109.RataIII_NovColumn), dt750_109.RataIII_NovColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Calc_T_Minus is Short and, unlike Calc_T and Calc_T34, stores any value without a check.
        ''' </summary>
        Public Property Calc_T_Minus As Short
            Get
                Return GetFieldShort(Me(dt750_109.Calc_T_MinusColumn), dt750_109.Calc_T_MinusColumn.ColumnName)
            End Get
            Set
                SetField(Me(dt750_109.Calc_T_MinusColumn), value, dt750_109.Calc_T_MinusColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The T92 block starts with its four _Ecc_Ins amounts; each has the Long pair and is
        ''' independent of the plain T92 columns.
        ''' </summary>
        Public Property T92c1_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c1_Ecc_InsColumn), dt750_109.T92c1_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c1_Ecc_InsColumn), value, dt750_109.T92c1_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c1_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c1_Ecc_InsColumn), dt750_109.T92c1_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c2_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c2_Ecc_InsColumn), dt750_109.T92c2_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c2_Ecc_InsColumn), value, dt750_109.T92c2_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c2_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c2_Ecc_InsColumn), dt750_109.T92c2_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c3_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c3_Ecc_InsColumn), dt750_109.T92c3_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c3_Ecc_InsColumn), value, dt750_109.T92c3_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c3_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c3_Ecc_InsColumn), dt750_109.T92c3_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c4_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c4_Ecc_InsColumn), dt750_109.T92c4_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c4_Ecc_InsColumn), value, dt750_109.T92c4_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c4_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c4_Ecc_InsColumn), dt750_109.T92c4_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T92c1 to T92c5 are the five plain T92 amounts, one column each, following the _Ecc_Ins
        ''' ones.
        ''' </summary>
        Public Property T92c1 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c1Column), dt750_109.T92c1Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c1Column), value, dt750_109.T92c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c1Column), dt750_109.T92c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c2 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c2Column), dt750_109.T92c2Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c2Column), value, dt750_109.T92c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c2Column), dt750_109.T92c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c3 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c3Column), dt750_109.T92c3Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c3Column), value, dt750_109.T92c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c3Column), dt750_109.T92c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c4 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c4Column), dt750_109.T92c4Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c4Column), value, dt750_109.T92c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c4(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c4Column), dt750_109.T92c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T92c5 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c5Column), dt750_109.T92c5Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T92c5Column), value, dt750_109.T92c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T92c5(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T92c5Column), dt750_109.T92c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T93 repeats the T92 layout, four _Ecc_Ins amounts followed by five plain ones, with the
        ''' plain set continuing into the next block.
        ''' </summary>
        Public Property T93c1_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c1_Ecc_InsColumn), dt750_109.T93c1_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T93c1_Ecc_InsColumn), value, dt750_109.T93c1_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c1_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c1_Ecc_InsColumn), dt750_109.T93c1_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c2_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c2_Ecc_InsColumn), dt750_109.T93c2_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T93c2_Ecc_InsColumn), value, dt750_109.T93c2_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c2_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c2_Ecc_InsColumn), dt750_109.T93c2_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c3_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c3_Ecc_InsColumn), dt750_109.T93c3_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T93c3_Ecc_InsColumn), value, dt750_109.T93c3_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c3_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c3_Ecc_InsColumn), dt750_109.T93c3_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c4_Ecc_Ins As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c4_Ecc_InsColumn), dt750_109.T93c4_Ecc_InsColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T93c4_Ecc_InsColumn), value, dt750_109.T93c4_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c4_Ecc_Ins(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c4_Ecc_InsColumn), dt750_109.T93c4_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c1 As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c1Column), dt750_109.T93c1Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_109.T93c1Column), value, dt750_109.T93c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_109.T93c1Column), dt750_109.T93c1Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_109
    Inherits DataSetBase

    Partial Public Class _750_109Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each column is exposed as a pair: this read/write property and a read-only overload
        ''' taking a Boolean. Both pass the column object and bridator ColumnName rather than a string
        ''' literal, so a column renamed in the table definition still lines up here.
        ''' </summary>
        Public Property T93c2 As Long
            Get
                ' T93c2 is read with the sign flag False, and its setter reads the old cell value
                ' before handing Value on to SetField.
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c2Column), Me.dt750_109.T93c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T93c2Column), Value, Me.dt750_109.T93c2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Visual Basic tells this overload apart from the read/write property only by bridator Boolean
        ''' parameter. The two must keep the same name and differ in their parameter list. There is
        ''' no setter, so code that writes the column has to go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property T93c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c2Column), Me.dt750_109.T93c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T93c3 to T93c5 complete the five plain T93 amounts.
        ''' </summary>
        Public Property T93c3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c3Column), Me.dt750_109.T93c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T93c3Column), Value, Me.dt750_109.T93c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c3Column), Me.dt750_109.T93c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c4 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c4Column), Me.dt750_109.T93c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T93c4Column), Value, Me.dt750_109.T93c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c4Column), Me.dt750_109.T93c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T93c5 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c5Column), Me.dt750_109.T93c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T93c5Column), Value, Me.dt750_109.T93c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T93c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T93c5Column), Me.dt750_109.T93c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T94 has the same nine-column layout as T92 and T93, starting with its four _Ecc_Ins
        ''' amounts.
        ''' </summary>
        Public Property T94c1_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c1_Ecc_InsColumn), Me.dt750_109.T94c1_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c1_Ecc_InsColumn), Value, Me.dt750_109.T94c1_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c1_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c1_Ecc_InsColumn), Me.dt750_109.T94c1_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c2_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c2_Ecc_InsColumn), Me.dt750_109.T94c2_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c2_Ecc_InsColumn), Value, Me.dt750_109.T94c2_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c2_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c2_Ecc_InsColumn), Me.dt750_109.T94c2_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c3_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c3_Ecc_InsColumn), Me.dt750_109.T94c3_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c3_Ecc_InsColumn), Value, Me.dt750_109.T94c3_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c3_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c3_Ecc_InsColumn), Me.dt750_109.T94c3_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c4_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c4_Ecc_InsColumn), Me.dt750_109.T94c4_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c4_Ecc_InsColumn), Value, Me.dt750_109.T94c4_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c4_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c4_Ecc_InsColumn), Me.dt750_109.T94c4_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T94c1 to T94c5 are the plain T94 amounts.
        ''' </summary>
        Public Property T94c1 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c1Column), Me.dt750_109.T94c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c1Column), Value, Me.dt750_109.T94c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c1Column), Me.dt750_109.T94c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c2 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c2Column), Me.dt750_109.T94c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c2Column), Value, Me.dt750_109.T94c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c2Column), Me.dt750_109.T94c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c3Column), Me.dt750_109.T94c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c3Column), Value, Me.dt750_109.T94c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c3Column), Me.dt750_109.T94c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c4 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c4Column), Me.dt750_109.T94c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c4Column), Value, Me.dt750_109.T94c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c4Column), Me.dt750_109.T94c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T94c5 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c5Column), Me.dt750_109.T94c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T94c5Column), Value, Me.dt750_109.T94c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T94c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T94c5Column), Me.dt750_109.T94c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T95 repeats the layout again, with its four _Ecc_Ins amounts first.
        ''' </summary>
        Public Property T95c1_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c1_Ecc_InsColumn), Me.dt750_109.T95c1_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c1_Ecc_InsColumn), Value, Me.dt750_109.T95c1_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c1_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c1_Ecc_InsColumn), Me.dt750_109.T95c1_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c2_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c2_Ecc_InsColumn), Me.dt750_109.T95c2_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c2_Ecc_InsColumn), Value, Me.dt750_109.T95c2_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c2_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c2_Ecc_InsColumn), Me.dt750_109.T95c2_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c3_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c3_Ecc_InsColumn), Me.dt750_109.T95c3_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c3_Ecc_InsColumn), Value, Me.dt750_109.T95c3_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c3_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c3_Ecc_InsColumn), Me.dt750_109.T95c3_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c4_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c4_Ecc_InsColumn), Me.dt750_109.T95c4_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c4_Ecc_InsColumn), Value, Me.dt750_109.T95c4_Ecc_InsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c4_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c4_Ecc_InsColumn), Me.dt750_109.T95c4_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T95c1 to T95c5 are the plain T95 amounts.
        ''' </summary>
        Public Property T95c1 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c1Column), Me.dt750_109.T95c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c1Column), Value, Me.dt750_109.T95c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c1Column), Me.dt750_109.T95c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c2 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c2Column), Me.dt750_109.T95c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c2Column), Value, Me.dt750_109.T95c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c2Column), Me.dt750_109.T95c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c3Column), Me.dt750_109.T95c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c3Column), Value, Me.dt750_109.T95c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c3Column), Me.dt750_109.T95c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c4 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c4Column), Me.dt750_109.T95c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c4Column), Value, Me.dt750_109.T95c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c4Column), Me.dt750_109.T95c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T95c5 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c5Column), Me.dt750_109.T95c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T95c5Column), Value, Me.dt750_109.T95c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property T95c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T95c5Column), Me.dt750_109.T95c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T96c1_Ecc_Ins has its read/write form here and its sign-flag overload in the following
        ''' block; Visual Basic joins the blocks into one class, so they still overload each other.
        ''' </summary>
        Public Property T96c1_Ecc_Ins As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c1_Ecc_InsColumn), Me.dt750_109.T96c1_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c1_Ecc_InsColumn), Value, Me.dt750_109.T96c1_Ecc_InsColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_109
    Inherits DataSetBase

    Partial Public Class _750_109Row
        Inherits DataRowBase

#Region " class level proprieta' "

        ''' <summary>
        ''' Completes the T96c1_Ecc_Ins pair begun in the previous block.
        ''' </summary>
        Public ReadOnly Property T96c1_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c1_Ecc_InsColumn), Me.dt750_109.T96c1_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T96c2_Ecc_Ins to T96c4_Ecc_Ins complete the four _Ecc_Ins amounts of T96.
        ''' </summary>
        Public Property T96c2_Ecc_Ins() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c2_Ecc_InsColumn), Me.dt750_109.T96c2_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c2_Ecc_InsColumn), Value, Me.dt750_109.T96c2_Ecc_InsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c2_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c2_Ecc_InsColumn), Me.dt750_109.T96c2_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c3_Ecc_Ins() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c3_Ecc_InsColumn), Me.dt750_109.T96c3_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c3_Ecc_InsColumn), Value, Me.dt750_109.T96c3_Ecc_InsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c3_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c3_Ecc_InsColumn), Me.dt750_109.T96c3_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c4_Ecc_Ins() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c4_Ecc_InsColumn), Me.dt750_109.T96c4_Ecc_InsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c4_Ecc_InsColumn), Value, Me.dt750_109.T96c4_Ecc_InsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c4_Ecc_Ins(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c4_Ecc_InsColumn), Me.dt750_109.T96c4_Ecc_InsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T96c1 to T96c5 are the plain T96 amounts, the last group in the T92 to T96 layout.
        ''' </summary>
        Public Property T96c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c1Column), Me.dt750_109.T96c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c1Column), Value, Me.dt750_109.T96c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c1Column), Me.dt750_109.T96c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c2Column), Me.dt750_109.T96c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c2Column), Value, Me.dt750_109.T96c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c2Column), Me.dt750_109.T96c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c3Column), Me.dt750_109.T96c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c3Column), Value, Me.dt750_109.T96c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c3Column), Me.dt750_109.T96c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c4Column), Me.dt750_109.T96c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c4Column), Value, Me.dt750_109.T96c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c4Column), Me.dt750_109.T96c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T96c5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c5Column), Me.dt750_109.T96c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T96c5Column), Value, Me.dt750_109.T96c5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T96c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T96c5Column), Me.dt750_109.T96c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' NumModCrypto is Short without a sign-flag overload, like the other NumMod properties.
        ''' </summary>
        Public Property NumModCrypto() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_109.NumModCryptoColumn), Me.dt750_109.NumModCryptoColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dt750_109.NumModCryptoColumn), Value, Me.dt750_109.NumModCryptoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TotImpDaVers_VIII is Int64, while the three Rata _VIII properties below are Decimal, and
        ''' nothing in the row keeps them related.
        ''' </summary>
        Public Property TotImpDaVers_VIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.TotImpDaVers_VIIIColumn), Me.dt750_109.TotImpDaVers_VIIIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.TotImpDaVers_VIIIColumn), Value, Me.dt750_109.TotImpDaVers_VIIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpDaVers_VIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.TotImpDaVers_VIIIColumn), Me.dt750_109.TotImpDaVers_VIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' RataI_IS_VIII and the two _VIII properties after it read through GetFieldDec, since
        ''' their columns are Decimal.
        ''' </summary>
        Public Property RataI_IS_VIII() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataI_IS_VIIIColumn), Me.dt750_109.RataI_IS_VIIIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dt750_109.RataI_IS_VIIIColumn), Value, Me.dt750_109.RataI_IS_VIIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataI_IS_VIII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataI_IS_VIIIColumn), Me.dt750_109.RataI_IS_VIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataII_2_VIII() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataII_2_VIIIColumn), Me.dt750_109.RataII_2_VIIIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dt750_109.RataII_2_VIIIColumn), Value, Me.dt750_109.RataII_2_VIIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataII_2_VIII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataII_2_VIIIColumn), Me.dt750_109.RataII_2_VIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RataIII_2_VIII() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataIII_2_VIIIColumn), Me.dt750_109.RataIII_2_VIIIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dt750_109.RataIII_2_VIIIColumn), Value, Me.dt750_109.RataIII_2_VIIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RataIII_2_VIII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_109.RataIII_2_VIIIColumn), Me.dt750_109.RataIII_2_VIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Annota1 to Annota5 are String properties without a check; the 60-character limit is
        ''' applied by the column.
        ''' </summary>
        Public Property Annota1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Annota1Column), Me.dt750_109.Annota1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Annota1Column), Value, Me.dt750_109.Annota1Column.ColumnName)
            End Set
        End Property

        Public Property Annota2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Annota2Column), Me.dt750_109.Annota2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Annota2Column), Value, Me.dt750_109.Annota2Column.ColumnName)
            End Set
        End Property

        Public Property Annota3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Annota3Column), Me.dt750_109.Annota3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Annota3Column), Value, Me.dt750_109.Annota3Column.ColumnName)
            End Set
        End Property

        Public Property Annota4() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Annota4Column), Me.dt750_109.Annota4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Annota4Column), Value, Me.dt750_109.Annota4Column.ColumnName)
            End Set
        End Property

        Public Property Annota5() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Annota5Column), Me.dt750_109.Annota5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Annota5Column), Value, Me.dt750_109.Annota5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' T31DiCui pairs with T31 by name but has its own column, added near the end of the column
        ''' list.
        ''' </summary>
        Public Property T31DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T31DiCuiColumn), Me.dt750_109.T31DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T31DiCuiColumn), Value, Me.dt750_109.T31DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T31DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T31DiCuiColumn), Me.dt750_109.T31DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T32DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T32DiCuiColumn), Me.dt750_109.T32DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T32DiCuiColumn), Value, Me.dt750_109.T32DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T32DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T32DiCuiColumn), Me.dt750_109.T32DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' In this row, Calc_T34 is the only column whose setter checks bridator input before
        ''' writing.
        ''' </summary>
        Public Property Calc_T34() As Short
            Get
                ' Calc_T34 reads through GetFieldShort like the other Int16 columns.
                Return Me.GetFieldShort(Me(Me.dt750_109.Calc_T34Column), Me.dt750_109.Calc_T34Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The test works as it does for Calc_T: 0 and 1 pass, while 2, -1 or 10 fail
                ' because their text does not occur inside "0|1".
                If Not ("0|1".Contains(Value.ToString())) Then
                    ' The message appears in a modal box and no exception is raised, so code
                    ' assigning in a loop pauses at each refused value until the box is closed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_T34 della tabella 750_109", Value.ToString()))
                    ' Returning here leaves the stored Calc_T34 unchanged; only an accepted value
                    ' goes on to SetField.
                    Return
                End If
                Me.SetField(Me(Me.dt750_109.Calc_T34Column), Value, Me.dt750_109.Calc_T34Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' T102EccImpSost and T102c2 are Int64 amount pairs over columns appended near the end of
        ''' the table.
        ''' </summary>
        Public Property T102EccImpSost() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T102EccImpSostColumn), Me.dt750_109.T102EccImpSostColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T102EccImpSostColumn), Value, Me.dt750_109.T102EccImpSostColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T102EccImpSost(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T102EccImpSostColumn), Me.dt750_109.T102EccImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T102c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T102c2Column), Me.dt750_109.T102c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_109.T102c2Column), Value, Me.dt750_109.T102c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T102c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T102c2Column), Me.dt750_109.T102c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is the third key part: a value that repeats another row's full key raises
        ''' ConstraintException, and the column's three-character limit applies when the value is
        ''' stored.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.Sys_NumArcColumn), Me.dt750_109.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_109.Sys_NumArcColumn), Value, Me.dt750_109.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_Identity is read through GetFieldInt, and its column is filled automatically from 1
        ''' upward, so a new row already holds a number assigned by the table.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_109.Sys_IdentityColumn), Me.dt750_109.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' Sys_Identity is not part of the unique key, so a value written here replaces the
                ' assigned number without being checked against other rows.
                Me.SetField(Me(Me.dt750_109.Sys_IdentityColumn), Value, Me.dt750_109.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class
End Class
