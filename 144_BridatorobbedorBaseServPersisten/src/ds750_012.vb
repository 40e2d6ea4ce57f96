' Typed ADO.NET data set with one table, "750_012". Its nested table class defines 86 columns and
' a three-column primary key, and its nested row class exposes each cell as a typed property. The
' default constructor builds the table from code. The deserialization constructor instead rebuilds
' it from a serialized XML schema, merges that schema in, rebinds the cached fields through
' InitVars, and only then loads the serialized rows. Both the data set and the table cache table
' and column references, so anything that replaces tables or columns has to be followed by
' InitVars. Every row property getter passes the raw cell through a DataRowBase helper and writes
' it back to the cell, even when it only reads.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase


''' <summary>
''' Serializable lets the data set go through binary serialization, which comes back through the
''' protected constructor below. DebuggerStepThrough makes the debugger step over this code instead
''' of into it.
''' </summary>
<System.Serializable()> _
<System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_012
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached reference to the typed table. InitClass sets it and InitVars rebinds it. The _750_012
    ''' property returns it, and it is Nothing when the data set holds no table named "750_012".
    ''' </summary>
    Private dt750_012 As _750_012DataTable

    ''' <summary>
    ''' Default construction builds the typed table and all its columns from code, with no rows.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub
    ''' <summary>
    ''' Deserialization constructor. It rebuilds the table layout from the serialized XML schema
    ''' before any rows are loaded, so rows arrive in typed tables and become _750_012Row objects.
    ''' VB runs the base class's parameterless constructor first, because no MyBase.New call appears
    ''' here.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                                 ByVal context As System.Runtime.Serialization.StreamingContext)

        ' The schema is stored under the key "XmlSchema" as a string. When it is Nothing, the
        ' layout is built from code instead.
        Dim sXDS As String = CStr(info.GetValue("XmlSchema", GetType(String)))
        If Not (sXDS Is Nothing) Then
            ' Scratch DataSet that receives the schema only, with no rows. Bridator tables are used as
            ' templates and are never kept.
            Dim objDS As New DataSet()
            ' Parses the schema string into the scratch data set, which gives the table and column
            ' definitions to copy from.
            objDS.ReadXmlSchema(New XmlTextReader(New StringReader(sXDS)))

            ' Only the table named "750_012" gets the typed wrapper. Any other table in the schema
            ' is created by the Merge below as a plain DataTable, and GetTabellaByType can find it
            ' only by bridator exact runtime type.
            If Not (objDS.Tables("750_012") Is Nothing) Then
                ' The wrapper constructor takes only the name from the scratch table, so this
                ' typed table starts with no columns. Adding it before the Merge makes the Merge
                ' find it by name and fill it, instead of creating a plain table.
                Me.Tables.Add(New _750_012DataTable(objDS.Tables("750_012")))
            End If

            ' The name and the constraint switch come from the serialized schema here, not from
            ' the values InitClass would set.
            Me.DataSetName = objDS.DataSetName
            Me.EnforceConstraints = objDS.EnforceConstraints

            ' With preserveChanges False and MissingSchemaAction.Add, the Merge adds every column
            ' the typed table lacks. The scratch set holds no rows, so only schema moves across.
            Me.Merge(objDS, False, System.Data.MissingSchemaAction.Add)

            ' The columns exist only from this point on, so the cached table field and the column
            ' fields are bound here and not earlier.
            Me.InitVars()
        Else
            ' No schema was serialized, so the layout is built the same way as in the default
            ' constructor.
            Me.InitClass()
        End If

        ' Loads the serialized row data into the tables built above. It must come last, so that
        ' rows land in the typed table with its columns already in place and its fields bound.
        MyBase.GetSerializationData(info, context)

    End Sub
    ''' <summary>
    ''' Rebinds the cached table and bridator column fields by name. Call it after anything that replaces
    ''' the tables or columns: deserialization, Clone, or a merge into an empty typed table. If no
    ''' table named "750_012" exists, the field becomes Nothing and the table-level InitVars is
    ''' skipped.
    ''' </summary>
    Friend Sub InitVars()

        ' CType on Nothing yields Nothing. A table with this name that is not a _750_012DataTable
        ' makes the cast throw InvalidCastException.
        dt750_012 = CType(MyBase.Tables("750_012"), _750_012DataTable)
        If (Not dt750_012 Is Nothing) Then
            ' Binds the table's own column fields, which every row property goes through.
            dt750_012.InitVars()
        End If

    End Sub
    ''' <summary>
    ''' Build path for the default constructor and the no-schema deserialization branch. The table
    ''' is created and added here, so its columns and key constraint come from the table's own
    ''' InitClass.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "ds750_012"
        ' With EnforceConstraints True, the table's three-column key is checked on each add or
        ' change instead of being deferred.
        EnforceConstraints = True

        dt750_012 = New _750_012DataTable()
        MyBase.Tables.Add(dt750_012)

    End Sub
    ''' <summary>
    ''' Returning False keeps the Tables collection out of the data set's property serialization.
    ''' The layout is rebuilt from InitClass or from the XmlSchema entry instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Relations are likewise left out of property serialization.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Finds a table by exact runtime type, scanning Tables in order and returning the first match.
    ''' It returns Nothing when nothing matches or Tables is empty. Example:
    ''' GetType(ds750_012._750_012DataTable) returns the typed table, while GetType(DataTableBase)
    ''' returns Nothing because a subclass is not counted as equal. A match whose type does not
    ''' derive from DataTableBase makes the DirectCast throw InvalidCastException.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim obj As DataTable
        For Each obj In Me.Tables
            ' Equals on two Type objects compares the types themselves, so inheritance is not
            ' considered.
            If System.[Object].Equals(obj.GetType(), objtype) Then
                Return DirectCast(obj, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the cached field instead of looking the table up. After a change to Tables it is
    ''' current only once InitVars has run.
    ''' </summary>
    Public ReadOnly Property _750_012() As _750_012DataTable
        Get
            Return Me.dt750_012
        End Get
    End Property
    ''' <summary>
    ''' MyBase.Clone copies the schema, without rows, into a new ds750_012. InitVars then points the
    ''' copy's cached table field and column fields at the tables the copy actually holds, so
    ''' _750_012 on the copy returns the copy's own table.
    ''' </summary>
    Public Overrides Function Clone() As DataSet

        ' DirectCast succeeds because the base Clone creates the new instance with the runtime
        ' type, here ds750_012.
        Dim objds As ds750_012 = DirectCast(MyBase.Clone(), ds750_012)
        objds.InitVars()
        Return objds

    End Function
    ''' <summary>
    ''' Typed table for "750_012". InitClass defines its columns and key, and the column fields give
    ''' the row class direct column references. The overrides near the end make the table produce
    ''' _750_012Row objects. It also exposes its rows through IEnumerable.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_012DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' One field per column, in the same order as InitClass adds them. They are set by
        ''' InitClass for a table built in code, and by InitVars for a table whose columns came from
        ''' a schema or a clone. A field stays Nothing if bridator column is missing.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        ''' <summary>
        ''' First column of the three-column unique key built at the end of InitClass.
        ''' </summary>
        Private dcChiavePadre As DataColumn
        ''' <summary>
        ''' Second key column; both key string columns carry the "PK" extended property.
        ''' </summary>
        Private dcChiaveCustom As DataColumn
        ''' <summary>
        ''' The only Int16 column. Its row setter accepts just 0 and 1.
        ''' </summary>
        Private dcCalc_K As DataColumn
        ''' <summary>
        ''' The only Decimal column.
        ''' </summary>
        Private dcPart As DataColumn
        ''' <summary>
        ''' First of the Int64 fields; every field from here down to dcN17c42 is an Int64 column.
        ''' </summary>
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
        ''' Third key column, placed among the system columns.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        ''' <summary>
        ''' Auto-numbered Int32 column.
        ''' </summary>
        Private dcSys_Identity As DataColumn
        ''' <summary>
        ''' Int32 column that refuses DBNull and has no default, so a new row needs a value here
        ''' before it is added.
        ''' </summary>
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Builds a stand-alone typed table with its full column set. The name passed to the base
        ''' must stay "750_012", because the data set's InitVars and the deserialization constructor
        ''' look the table up by it.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_012")
            Me.InitClass()

            ' These assignments set base-class properties. The copy constructor below repeats all
            ' five, so a change here must be made there as well.
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            ' OrdineAggiornamento and ProgramNs are read by DataTableBase code. This table always
            ' uses 0 and "obbedor".
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub
        ''' <summary>
        ''' The deserialization constructor uses this. It takes only TableName from the given table:
        ''' no columns, constraints or rows, and InitClass is not called. Columns must therefore be
        ''' added afterwards and InitVars called, as that constructor does through its Merge.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)

            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub
        ''' <summary>
        ''' Binds every column field by name to the column actually present. A name must match the
        ''' one used in InitClass exactly. A column the schema lacks leaves bridator field Nothing, and
        ''' the matching row property then fails with a NullReferenceException on dc.ColumnName.
        ''' </summary>
        Friend Sub InitVars()

            ' Each lookup is by name and independent of the others, so the order of these lines
            ' does not matter.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalc_K = MyBase.Columns("Calc_K")
            Me.dcPart = MyBase.Columns("Part")
            Me.dcReddito = MyBase.Columns("Reddito")
            Me.dcReddIrpef = MyBase.Columns("ReddIrpef")
            Me.dcReddIrpefNoImpr = MyBase.Columns("ReddIrpefNoImpr")
            Me.dcRedMin = MyBase.Columns("RedMin")
            Me.dcRitAcc = MyBase.Columns("RitAcc")
            Me.dcAltriCred = MyBase.Columns("AltriCred")
            Me.dcCreImp_Tot = MyBase.Columns("CreImp_Tot")
            Me.dcTassSep = MyBase.Columns("TassSep")
            Me.dcTassSepAcc = MyBase.Columns("TassSepAcc")
            Me.dcCreImpAreeSva = MyBase.Columns("CreImpAreeSva")
            Me.dcN16Somme = MyBase.Columns("N16Somme")
            Me.dcN16Contr = MyBase.Columns("N16Contr")
            Me.dcN16Inden = MyBase.Columns("N16Inden")
            Me.dcN16Enasarco = MyBase.Columns("N16Enasarco")
            Me.dcN19c2 = MyBase.Columns("N19c2")
            Me.dcN16c1 = MyBase.Columns("N16c1")
            Me.dcTotOneriDeduc = MyBase.Columns("TotOneriDeduc")
            Me.dcN17c25 = MyBase.Columns("N17c25")
            Me.dcN20c2 = MyBase.Columns("N20c2")
            Me.dcN17c10 = MyBase.Columns("N17c10")
            Me.dcN17c11 = MyBase.Columns("N17c11")
            Me.dcN17c12 = MyBase.Columns("N17c12")
            Me.dcN17c13 = MyBase.Columns("N17c13")
            Me.dcN17c14 = MyBase.Columns("N17c14")
            Me.dcN17c16 = MyBase.Columns("N17c16")
            Me.dcN17c17 = MyBase.Columns("N17c17")
            Me.dcN17c24 = MyBase.Columns("N17c24")
            Me.dcN17c2 = MyBase.Columns("N17c2")
            Me.dcN17c4 = MyBase.Columns("N17c4")
            Me.dcN17c3 = MyBase.Columns("N17c3")
            Me.dcN17MutuiImm = MyBase.Columns("N17MutuiImm")
            Me.dcN17MutuiMan = MyBase.Columns("N17MutuiMan")
            Me.dcN17MutuiAgr = MyBase.Columns("N17MutuiAgr")
            Me.dcN17MutuiAgrNew = MyBase.Columns("N17MutuiAgrNew")
            Me.dcN17ErogCalamStraord = MyBase.Columns("N17ErogCalamStraord")
            Me.dcN17ErogSocc = MyBase.Columns("N17ErogSocc")
            Me.dcN17ErogVenezia = MyBase.Columns("N17ErogVenezia")
            Me.dcN17Spese = MyBase.Columns("N17Spese")
            Me.dcN17ErogStudio = MyBase.Columns("N17ErogStudio")
            Me.dcN17ErogSpett = MyBase.Columns("N17ErogSpett")
            Me.dcN17ErogMusic = MyBase.Columns("N17ErogMusic")
            Me.dcN17ErogCalam = MyBase.Columns("N17ErogCalam")
            Me.dcN17AltriOneri = MyBase.Columns("N17AltriOneri")
            Me.dcN17c26 = MyBase.Columns("N17c26")
            Me.dcN17c5 = MyBase.Columns("N17c5")
            Me.dcN17c6 = MyBase.Columns("N17c6")
            Me.dcN17c7 = MyBase.Columns("N17c7")
            Me.dcN17c8 = MyBase.Columns("N17c8")
            Me.dcN17c37 = MyBase.Columns("N17c37")
            Me.dcN17c38 = MyBase.Columns("N17c38")
            Me.dcN17c22 = MyBase.Columns("N17c22")
            Me.dcN17c23 = MyBase.Columns("N17c23")
            Me.dcN17Verde = MyBase.Columns("N17Verde")
            Me.dcN17VerdeCond = MyBase.Columns("N17VerdeCond")
            Me.dcN17ErogONLUS = MyBase.Columns("N17ErogONLUS")
            Me.dcN17ErogOV = MyBase.Columns("N17ErogOV")
            Me.dcN17c15 = MyBase.Columns("N17c15")
            Me.dcN17c18 = MyBase.Columns("N17c18")
            Me.dcN17c19 = MyBase.Columns("N17c19")
            Me.dcN17c20 = MyBase.Columns("N17c20")
            Me.dcN17c21 = MyBase.Columns("N17c21")
            Me.dcN25 = MyBase.Columns("N25")
            Me.dcN17c28 = MyBase.Columns("N17c28")
            Me.dcTotOneriDetr = MyBase.Columns("TotOneriDetr")
            Me.dcN17c29 = MyBase.Columns("N17c29")
            Me.dcN17c30 = MyBase.Columns("N17c30")
            Me.dcN17c31 = MyBase.Columns("N17c31")
            Me.dcN17c32 = MyBase.Columns("N17c32")
            Me.dcN17c33 = MyBase.Columns("N17c33")
            Me.dcN17c34 = MyBase.Columns("N17c34")
            Me.dcN17c35 = MyBase.Columns("N17c35")
            Me.dcN17c36 = MyBase.Columns("N17c36")
            Me.dcN17c40 = MyBase.Columns("N17c40")
            Me.dcN17c41 = MyBase.Columns("N17c41")
            Me.dcN17c42 = MyBase.Columns("N17c42")
            ' The three system columns, one of which belongs to the key, are bound last in the
            ' same way.
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")

        End Sub
        ''' <summary>
        ''' Creates every column in a fixed order, adds it, then builds the key. The order here
        ''' becomes the table's column order, and each name must match the one InitVars looks up. No
        ''' column gets a DefaultValue, so in a new row every column except Sys_Identity starts as
        ''' DBNull.
        ''' </summary>
        Private Sub InitClass()
            ' FLAG is a string of at most one character. Assigning a longer string to the cell,
            ' such as "AB", throws ArgumentException.
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            ' DatVar allows up to 6 characters and OraVar up to 4. MaxLength applies only to
            ' string columns.
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            ' FlagEdit, like FLAG, holds at most one character.
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            ' ChiavePadre holds at most 4 characters and is the first column of the key built at
            ' the end.
            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            ' The "PK" extended property is only a stored marker and creates no constraint by
            ' itself. It is set on ChiavePadre and ChiaveCustom only, although the actual key also
            ' covers Sys_NumArc.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadre)
            ' ChiaveCustom holds at most 3 characters and is the key's second column.
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            ' Calc_K is the only Int16 column; the row property Calc_K limits which values can be
            ' set through it.
            Me.dcCalc_K = New DataColumn("Calc_K", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalc_K)
            ' Part is the only Decimal column and has no precision or scale set on it.
            Me.dcPart = New DataColumn("Part", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcPart)
            ' From Reddito through N17c42, every column is Int64 with no MaxLength, expression or
            ' default. In this build, Reddito is column index 8.
            Me.dcReddito = New DataColumn("Reddito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcReddito)
            Me.dcReddIrpef = New DataColumn("ReddIrpef", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcReddIrpef)
            Me.dcReddIrpefNoImpr = New DataColumn("ReddIrpefNoImpr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcReddIrpefNoImpr)
            Me.dcRedMin = New DataColumn("RedMin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRedMin)
            Me.dcRitAcc = New DataColumn("RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRitAcc)
            Me.dcAltriCred = New DataColumn("AltriCred", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAltriCred)
            Me.dcCreImp_Tot = New DataColumn("CreImp_Tot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCreImp_Tot)
            Me.dcTassSep = New DataColumn("TassSep", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTassSep)
            Me.dcTassSepAcc = New DataColumn("TassSepAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTassSepAcc)
            Me.dcCreImpAreeSva = New DataColumn("CreImpAreeSva", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCreImpAreeSva)
            Me.dcN16Somme = New DataColumn("N16Somme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN16Somme)
            Me.dcN16Contr = New DataColumn("N16Contr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN16Contr)
            Me.dcN16Inden = New DataColumn("N16Inden", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN16Inden)
            Me.dcN16Enasarco = New DataColumn("N16Enasarco", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN16Enasarco)
            Me.dcN19c2 = New DataColumn("N19c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN19c2)
            Me.dcN16c1 = New DataColumn("N16c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN16c1)
            Me.dcTotOneriDeduc = New DataColumn("TotOneriDeduc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotOneriDeduc)
            Me.dcN17c25 = New DataColumn("N17c25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c25)
            Me.dcN20c2 = New DataColumn("N20c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN20c2)
            Me.dcN17c10 = New DataColumn("N17c10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c10)
            Me.dcN17c11 = New DataColumn("N17c11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c11)
            Me.dcN17c12 = New DataColumn("N17c12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c12)
            Me.dcN17c13 = New DataColumn("N17c13", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c13)
            Me.dcN17c14 = New DataColumn("N17c14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c14)
            Me.dcN17c16 = New DataColumn("N17c16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c16)
            Me.dcN17c17 = New DataColumn("N17c17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c17)
            Me.dcN17c24 = New DataColumn("N17c24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c24)
            Me.dcN17c2 = New DataColumn("N17c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c2)
            Me.dcN17c4 = New DataColumn("N17c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c4)
            Me.dcN17c3 = New DataColumn("N17c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c3)
            Me.dcN17MutuiImm = New DataColumn("N17MutuiImm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17MutuiImm)
            Me.dcN17MutuiMan = New DataColumn("N17MutuiMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17MutuiMan)
            Me.dcN17MutuiAgr = New DataColumn("N17MutuiAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17MutuiAgr)
            Me.dcN17MutuiAgrNew = New DataColumn("N17MutuiAgrNew", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17MutuiAgrNew)
            Me.dcN17ErogCalamStraord = New DataColumn("N17ErogCalamStraord", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogCalamStraord)
            Me.dcN17ErogSocc = New DataColumn("N17ErogSocc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogSocc)
            Me.dcN17ErogVenezia = New DataColumn("N17ErogVenezia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogVenezia)
            Me.dcN17Spese = New DataColumn("N17Spese", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17Spese)
            Me.dcN17ErogStudio = New DataColumn("N17ErogStudio", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogStudio)
            Me.dcN17ErogSpett = New DataColumn("N17ErogSpett", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogSpett)
            Me.dcN17ErogMusic = New DataColumn("N17ErogMusic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogMusic)
            Me.dcN17ErogCalam = New DataColumn("N17ErogCalam", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogCalam)
            Me.dcN17AltriOneri = New DataColumn("N17AltriOneri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17AltriOneri)
            Me.dcN17c26 = New DataColumn("N17c26", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c26)
            Me.dcN17c5 = New DataColumn("N17c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c5)
            Me.dcN17c6 = New DataColumn("N17c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c6)
            Me.dcN17c7 = New DataColumn("N17c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c7)
            Me.dcN17c8 = New DataColumn("N17c8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c8)
            Me.dcN17c37 = New DataColumn("N17c37", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c37)
            Me.dcN17c38 = New DataColumn("N17c38", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c38)
            Me.dcN17c22 = New DataColumn("N17c22", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c22)
            Me.dcN17c23 = New DataColumn("N17c23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c23)
            Me.dcN17Verde = New DataColumn("N17Verde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17Verde)
            Me.dcN17VerdeCond = New DataColumn("N17VerdeCond", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17VerdeCond)
            Me.dcN17ErogONLUS = New DataColumn("N17ErogONLUS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogONLUS)
            Me.dcN17ErogOV = New DataColumn("N17ErogOV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17ErogOV)
            Me.dcN17c15 = New DataColumn("N17c15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c15)
            Me.dcN17c18 = New DataColumn("N17c18", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c18)
            Me.dcN17c19 = New DataColumn("N17c19", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c19)
            Me.dcN17c20 = New DataColumn("N17c20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c20)
            Me.dcN17c21 = New DataColumn("N17c21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c21)
            Me.dcN25 = New DataColumn("N25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN25)
            Me.dcN17c28 = New DataColumn("N17c28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c28)
            Me.dcTotOneriDetr = New DataColumn("TotOneriDetr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotOneriDetr)
            Me.dcN17c29 = New DataColumn("N17c29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c29)
            Me.dcN17c30 = New DataColumn("N17c30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c30)
            Me.dcN17c31 = New DataColumn("N17c31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c31)
            Me.dcN17c32 = New DataColumn("N17c32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c32)
            Me.dcN17c33 = New DataColumn("N17c33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c33)
            Me.dcN17c34 = New DataColumn("N17c34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c34)
            Me.dcN17c35 = New DataColumn("N17c35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c35)
            Me.dcN17c36 = New DataColumn("N17c36", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c36)
            Me.dcN17c40 = New DataColumn("N17c40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c40)
            Me.dcN17c41 = New DataColumn("N17c41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c41)
            Me.dcN17c42 = New DataColumn("N17c42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c42)
            ' Sys_NumArc holds at most 3 characters and is the third key column, index 83 in this
            ' build.
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' Sys_Identity may not be DBNull and numbers itself. With seed 1 and step 1, the first
            ' row this table numbers gets 1, the next gets 2, and so on.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Sys_NumDic may not be DBNull either, but it has no default and no auto numbering. A
            ' row added while this cell is still DBNull is rejected with NoNullAllowedException.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)


            ' The constraint is marked as the primary key, which Rows.Find in FindByKey needs.
            ' While constraints are enforced, adding or changing a row so that ChiavePadre,
            ' ChiaveCustom and Sys_NumArc all equal another row's throws ConstraintException. A
            ' table built through the copy constructor does not get this constraint here; it gets
            ' whatever the merged schema defines.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_012", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, True))

        End Sub

        ''' <summary>
        ''' The column accessors return the field bound by InitClass or InitVars. The row properties
        ''' read every column through them.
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
        ''' Accessor for the first key column, which carries the "PK" marker.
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
        ''' <summary>
        ''' Accessor for the Int16 column.
        ''' </summary>
        Public ReadOnly Property Calc_KColumn() As DataColumn
            Get
                Return Me.dcCalc_K
            End Get
        End Property
        ''' <summary>
        ''' Accessor for the Decimal column.
        ''' </summary>
        Public ReadOnly Property PartColumn() As DataColumn
            Get
                Return Me.dcPart
            End Get
        End Property
        Public ReadOnly Property RedditoColumn() As DataColumn
            Get
                Return Me.dcReddito
            End Get
        End Property
        Public ReadOnly Property ReddIrpefColumn() As DataColumn
            Get
                Return Me.dcReddIrpef
            End Get
        End Property
        Public ReadOnly Property ReddIrpefNoImprColumn() As DataColumn
            Get
                Return Me.dcReddIrpefNoImpr
            End Get
        End Property
        Public ReadOnly Property RedMinColumn() As DataColumn
            Get
                Return Me.dcRedMin
            End Get
        End Property
        Public ReadOnly Property RitAccColumn() As DataColumn
            Get
                Return Me.dcRitAcc
            End Get
        End Property
        Public ReadOnly Property AltriCredColumn() As DataColumn
            Get
                Return Me.dcAltriCred
            End Get
        End Property
        Public ReadOnly Property CreImp_TotColumn() As DataColumn
            Get
                Return Me.dcCreImp_Tot
            End Get
        End Property
        Public ReadOnly Property TassSepColumn() As DataColumn
            Get
                Return Me.dcTassSep
            End Get
        End Property
        Public ReadOnly Property TassSepAccColumn() As DataColumn
            Get
                Return Me.dcTassSepAcc
            End Get
        End Property
        Public ReadOnly Property CreImpAreeSvaColumn() As DataColumn
            Get
                Return Me.dcCreImpAreeSva
            End Get
        End Property
        Public ReadOnly Property N16SommeColumn() As DataColumn
            Get
                Return Me.dcN16Somme
            End Get
        End Property
        Public ReadOnly Property N16ContrColumn() As DataColumn
            Get
                Return Me.dcN16Contr
            End Get
        End Property
        Public ReadOnly Property N16IndenColumn() As DataColumn
            Get
                Return Me.dcN16Inden
            End Get
        End Property
        Public ReadOnly Property N16EnasarcoColumn() As DataColumn
            Get
                Return Me.dcN16Enasarco
            End Get
        End Property
        Public ReadOnly Property N19c2Column() As DataColumn
            Get
                Return Me.dcN19c2
            End Get
        End Property
        Public ReadOnly Property N16c1Column() As DataColumn
            Get
                Return Me.dcN16c1
            End Get
        End Property
        Public ReadOnly Property TotOneriDeducColumn() As DataColumn
            Get
                Return Me.dcTotOneriDeduc
            End Get
        End Property
        Public ReadOnly Property N17c25Column() As DataColumn
            Get
                Return Me.dcN17c25
            End Get
        End Property
        Public ReadOnly Property N20c2Column() As DataColumn
            Get
                Return Me.dcN20c2
            End Get
        End Property
        Public ReadOnly Property N17c10Column() As DataColumn
            Get
                Return Me.dcN17c10
            End Get
        End Property
        Public ReadOnly Property N17c11Column() As DataColumn
            Get
                Return Me.dcN17c11
            End Get
        End Property
        Public ReadOnly Property N17c12Column() As DataColumn
            Get
                Return Me.dcN17c12
            End Get
        End Property
        Public ReadOnly Property N17c13Column() As DataColumn
            Get
                Return Me.dcN17c13
            End Get
        End Property
        Public ReadOnly Property N17c14Column() As DataColumn
            Get
                Return Me.dcN17c14
            End Get
        End Property
        Public ReadOnly Property N17c16Column() As DataColumn
            Get
                Return Me.dcN17c16
            End Get
        End Property
        Public ReadOnly Property N17c17Column() As DataColumn
            Get
                Return Me.dcN17c17
            End Get
        End Property
        Public ReadOnly Property N17c24Column() As DataColumn
            Get
                Return Me.dcN17c24
            End Get
        End Property
        Public ReadOnly Property N17c2Column() As DataColumn
            Get
                Return Me.dcN17c2
            End Get
        End Property
        Public ReadOnly Property N17c4Column() As DataColumn
            Get
                Return Me.dcN17c4
            End Get
        End Property
        Public ReadOnly Property N17c3Column() As DataColumn
            Get
                Return Me.dcN17c3
            End Get
        End Property
        Public ReadOnly Property N17MutuiImmColumn() As DataColumn
            Get
                Return Me.dcN17MutuiImm
            End Get
        End Property
        Public ReadOnly Property N17MutuiManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiMan
            End Get
        End Property
        Public ReadOnly Property N17MutuiAgrColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgr
            End Get
        End Property
        Public ReadOnly Property N17MutuiAgrNewColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrNew
            End Get
        End Property
        Public ReadOnly Property N17ErogCalamStraordColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamStraord
            End Get
        End Property
        Public ReadOnly Property N17ErogSoccColumn() As DataColumn
            Get
                Return Me.dcN17ErogSocc
            End Get
        End Property
        Public ReadOnly Property N17ErogVeneziaColumn() As DataColumn
            Get
                Return Me.dcN17ErogVenezia
            End Get
        End Property
        Public ReadOnly Property N17SpeseColumn() As DataColumn
            Get
                Return Me.dcN17Spese
            End Get
        End Property
        Public ReadOnly Property N17ErogStudioColumn() As DataColumn
            Get
                Return Me.dcN17ErogStudio
            End Get
        End Property
        Public ReadOnly Property N17ErogSpettColumn() As DataColumn
            Get
                Return Me.dcN17ErogSpett
            End Get
        End Property
        Public ReadOnly Property N17ErogMusicColumn() As DataColumn
            Get
                Return Me.dcN17ErogMusic
            End Get
        End Property
        Public ReadOnly Property N17ErogCalamColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalam
            End Get
        End Property
        Public ReadOnly Property N17AltriOneriColumn() As DataColumn
            Get
                Return Me.dcN17AltriOneri
            End Get
        End Property
        Public ReadOnly Property N17c26Column() As DataColumn
            Get
                Return Me.dcN17c26
            End Get
        End Property
        Public ReadOnly Property N17c5Column() As DataColumn
            Get
                Return Me.dcN17c5
            End Get
        End Property
        Public ReadOnly Property N17c6Column() As DataColumn
            Get
                Return Me.dcN17c6
            End Get
        End Property
        Public ReadOnly Property N17c7Column() As DataColumn
            Get
                Return Me.dcN17c7
            End Get
        End Property
        Public ReadOnly Property N17c8Column() As DataColumn
            Get
                Return Me.dcN17c8
            End Get
        End Property
        Public ReadOnly Property N17c37Column() As DataColumn
            Get
                Return Me.dcN17c37
            End Get
        End Property
        Public ReadOnly Property N17c38Column() As DataColumn
            Get
                Return Me.dcN17c38
            End Get
        End Property
        Public ReadOnly Property N17c22Column() As DataColumn
            Get
                Return Me.dcN17c22
            End Get
        End Property
        Public ReadOnly Property N17c23Column() As DataColumn
            Get
                Return Me.dcN17c23
            End Get
        End Property
        Public ReadOnly Property N17VerdeColumn() As DataColumn
            Get
                Return Me.dcN17Verde
            End Get
        End Property
        Public ReadOnly Property N17VerdeCondColumn() As DataColumn
            Get
                Return Me.dcN17VerdeCond
            End Get
        End Property
        Public ReadOnly Property N17ErogONLUSColumn() As DataColumn
            Get
                Return Me.dcN17ErogONLUS
            End Get
        End Property
        Public ReadOnly Property N17ErogOVColumn() As DataColumn
            Get
                Return Me.dcN17ErogOV
            End Get
        End Property
        Public ReadOnly Property N17c15Column() As DataColumn
            Get
                Return Me.dcN17c15
            End Get
        End Property
        Public ReadOnly Property N17c18Column() As DataColumn
            Get
                Return Me.dcN17c18
            End Get
        End Property
        Public ReadOnly Property N17c19Column() As DataColumn
            Get
                Return Me.dcN17c19
            End Get
        End Property
        Public ReadOnly Property N17c20Column() As DataColumn
            Get
                Return Me.dcN17c20
            End Get
        End Property
        Public ReadOnly Property N17c21Column() As DataColumn
            Get
                Return Me.dcN17c21
            End Get
        End Property
        Public ReadOnly Property N25Column() As DataColumn
            Get
                Return Me.dcN25
            End Get
        End Property
        Public ReadOnly Property N17c28Column() As DataColumn
            Get
                Return Me.dcN17c28
            End Get
        End Property
        Public ReadOnly Property TotOneriDetrColumn() As DataColumn
            Get
                Return Me.dcTotOneriDetr
            End Get
        End Property
        Public ReadOnly Property N17c29Column() As DataColumn
            Get
                Return Me.dcN17c29
            End Get
        End Property
        Public ReadOnly Property N17c30Column() As DataColumn
            Get
                Return Me.dcN17c30
            End Get
        End Property
        Public ReadOnly Property N17c31Column() As DataColumn
            Get
                Return Me.dcN17c31
            End Get
        End Property
        Public ReadOnly Property N17c32Column() As DataColumn
            Get
                Return Me.dcN17c32
            End Get
        End Property
        Public ReadOnly Property N17c33Column() As DataColumn
            Get
                Return Me.dcN17c33
            End Get
        End Property
        Public ReadOnly Property N17c34Column() As DataColumn
            Get
                Return Me.dcN17c34
            End Get
        End Property
        Public ReadOnly Property N17c35Column() As DataColumn
            Get
                Return Me.dcN17c35
            End Get
        End Property
        Public ReadOnly Property N17c36Column() As DataColumn
            Get
                Return Me.dcN17c36
            End Get
        End Property
        Public ReadOnly Property N17c40Column() As DataColumn
            Get
                Return Me.dcN17c40
            End Get
        End Property
        Public ReadOnly Property N17c41Column() As DataColumn
            Get
                Return Me.dcN17c41
            End Get
        End Property
        Public ReadOnly Property N17c42Column() As DataColumn
            Get
                Return Me.dcN17c42
            End Get
        End Property
        ''' <summary>
        ''' Accessor for the third key column.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        ''' <summary>
        ''' Autoincrement column. Bridator values come from this table instance, starting at 1.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        ''' <summary>
        ''' Accessor for the column that must be filled before a row can be added.
        ''' </summary>
        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
        ''' <summary>
        ''' Counts every row in Rows, including those in Deleted state, so it can exceed the number
        ''' of rows whose values can still be read.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Valid indexes run from 0 to Count - 1, and anything else throws
        ''' IndexOutOfRangeException. A Deleted row is still returned here, but reading bridator values
        ''' through the typed properties throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_012Row
            Get
                Return CType(MyBase.Rows(index), _750_012Row)
            End Get
        End Property
        ''' <summary>
        ''' Copies columns and constraints without rows. InitVars then rebinds the column fields by
        ''' name to the columns of the copy, so bridator row properties read and write the copy and not
        ''' the source table.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            ' CType succeeds because the base Clone creates the copy with this table's own runtime
            ' type.
            Dim cln As _750_012DataTable = CType(MyBase.Clone(), _750_012DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Creates a new row of this table. It stays detached and outside Rows until Add_750_012Row
        ''' is called with it.
        ''' </summary>
        Public Function New_750_012Row() As _750_012Row

            ' NewRow builds the row through NewRowFromBuilder, which is why the CType to
            ' _750_012Row succeeds.
            Return CType(Me.NewRow(), _750_012Row)

        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table completely, as Delete followed by
        ''' AcceptChanges does, so the table keeps no Deleted row to record the removal. A row that
        ''' is not in this table makes it throw.
        ''' </summary>
        Public Sub Remove_750_012Row(ByVal row As _750_012Row)
            MyBase.Rows.Remove(row)
        End Sub
        ''' <summary>
        ''' Adds a row made by New_750_012Row. The add fails in three cases: Sys_NumDic is still
        ''' DBNull, the row already belongs to a table, or its key repeats one already present while
        ''' constraints are enforced.
        ''' </summary>
        Public Sub Add_750_012Row(ByVal row As _750_012Row)
            MyBase.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' Enumerates the rows as DataRow objects, Deleted ones included. A For Each with a
        ''' _750_012Row loop variable casts each one.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' This override makes NewRow, and so each row the table creates, a _750_012Row. The casts
        ''' in Item and New_750_012Row rely on it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_012Row(builder)
        End Function

        ''' <summary>
        ''' Tells the table which element type to use for the row arrays it creates, such as those
        ''' returned by Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_012Row)
        End Function

        ''' <summary>
        ''' Looks up a row by primary key, with the values in the key's column order. Example:
        ''' FindByKey("A", "B", "C") returns the row whose ChiavePadre, ChiaveCustom and Sys_NumArc
        ''' hold those three values, or Nothing when there is none. It throws
        ''' MissingPrimaryKeyException when the table has no primary key, which is the case for a
        ''' table built from a schema that lacks one.
        ''' </summary>
        Public Overloads Function FindByKey(ByVal ChiavePadre As System.String, ByVal ChiaveCustom As System.String, ByVal Sys_NumArc As System.String) As _750_012Row

            Return CType(MyBase.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_012Row)

        End Function
    End Class

    ''' <summary>
    ''' Typed row. Each table column has a property, and each Int64 and Decimal column also has a
    ''' read-only overload that takes a flag. Every accessor gets its DataColumn from the table's
    ''' column fields, reads the cell into objtmp, passes it with the column name to a DataRowBase
    ''' helper, and stores objtmp back into the cell.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_012Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The table this row was built for, cached once so that no property needs a cast on each
        ''' access.
        ''' </summary>
        Private dt750_012 As _750_012DataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.new(rb)
            ' Me.Table is already set by the builder, and it is a _750_012DataTable because that
            ' table's NewRowFromBuilder creates the row.
            dt750_012 = CType(Me.Table, _750_012DataTable)
        End Sub
        ''' <summary>
        ''' String property for FLAG. The getter passes the raw cell, DBNull included, and the
        ''' column name to GetFieldString, and returns its result. Because objtmp is assigned back
        ''' to the cell before returning, a read is also a cell write: ColumnChanging and
        ''' ColumnChanged fire, and the cell ends up holding whatever objtmp holds after the helper
        ''' call.
        ''' </summary>
        Public Overloads Property FLAG() As String
            Get
                Dim dc As DataColumn = dt750_012.FLAGColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.String = MyBase.GetFieldString(objtmp, dt750_012.FLAGColumn.ColumnName)
                ' On a Deleted row the read above has already thrown, so this write is never
                ' reached there.
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As String)
                Dim dc As DataColumn = dt750_012.FLAGColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                ' SetField receives the current cell value together with the new value and the
                ' column name. The cell then receives objtmp as it stands afterwards.
                MyBase.SetField(objtmp, Value, dt750_012.FLAGColumn.ColumnName)
                ' If objtmp now holds a string longer than one character, this write throws
                ' ArgumentException because of FLAG's MaxLength of 1.
                MyBase.Item(dc) = objtmp
            End Set
        End Property
        ''' <summary>
        ''' Same get and set path as FLAG, for the DatVar column of at most 6 characters. A longer
        ''' string reaching the write-back throws ArgumentException.
        ''' </summary>
        Public Overloads Property DatVar() As String
            Get
                Dim dc As DataColumn = dt750_012.DatVarColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.String = MyBase.GetFieldString(objtmp, dt750_012.DatVarColumn.ColumnName)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As String)
                Dim dc As DataColumn = dt750_012.DatVarColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.DatVarColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property
        ''' <summary>
        ''' Same path for OraVar, limited to 4 characters. Example: a 5-character value left in
        ''' objtmp is rejected at the write-back.
        ''' </summary>
        Public Overloads Property OraVar() As String
            Get
                Dim dc As DataColumn = dt750_012.OraVarColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.String = MyBase.GetFieldString(objtmp, dt750_012.OraVarColumn.ColumnName)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As String)
                Dim dc As DataColumn = dt750_012.OraVarColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.OraVarColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property
        ''' <summary>
        ''' Same path for FlagEdit, limited to one character like FLAG.
        ''' </summary>
        Public Overloads Property FlagEdit() As String
            Get
                Dim dc As DataColumn = dt750_012.FlagEditColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.String = MyBase.GetFieldString(objtmp, dt750_012.FlagEditColumn.ColumnName)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As String)
                Dim dc As DataColumn = dt750_012.FlagEditColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.FlagEditColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property
        ''' <summary>
        ''' Key column of at most 4 characters. When the row is in the table and constraints are
        ''' enforced, a write-back that makes the three key values equal another row's throws
        ''' ConstraintException.
        ''' </summary>
        Public Overloads Property ChiavePadre() As String
            Get
                Dim dc As DataColumn = dt750_012.ChiavePadreColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.String = MyBase.GetFieldString(objtmp, dt750_012.ChiavePadreColumn.ColumnName)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As String)
                Dim dc As DataColumn = dt750_012.ChiavePadreColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                ' The write below is where both MaxLength and the key constraint are checked.
                MyBase.SetField(objtmp, Value, dt750_012.ChiavePadreColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property
        ''' <summary>
        ''' Second key column, at most 3 characters, with the same constraint behaviour as
        ''' ChiavePadre.
        ''' </summary>
        Public Overloads Property ChiaveCustom() As String
            Get
                Dim dc As DataColumn = dt750_012.ChiaveCustomColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.String = MyBase.GetFieldString(objtmp, dt750_012.ChiaveCustomColumn.ColumnName)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As String)
                Dim dc As DataColumn = dt750_012.ChiaveCustomColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.ChiaveCustomColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property
        ''' <summary>
        ''' Int16 property. Its getter uses GetFieldShort in the same read-and-write-back pattern as
        ''' the string properties; only the setter adds a check.
        ''' </summary>
        Public Overloads Property Calc_K() As Int16
            Get
                Dim dc As DataColumn = dt750_012.Calc_KColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int16 = MyBase.GetFieldShort(objtmp, dt750_012.Calc_KColumn.ColumnName)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Int16)
                ' Only 0 and 1 pass. Value.ToString gives "0" or "1", both substrings of "0|1",
                ' while 2 gives "2", -1 gives "-1" and 10 gives "10", none of which occur in it.
                ' The test is a substring check, not a split on the bar.
                If Not "0|1".Contains(Value.ToString) Then
                    ' A rejected value shows a modal message naming the value, the column and the
                    ' table, then returns without touching the cell and without raising an
                    ' exception.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_K della tabella 750_012", Value.ToString))
                Else
                    Dim dc As DataColumn = dt750_012.Calc_KColumn
                    Dim objtmp As Object
                    objtmp = MyBase.Item(dc)
                    ' Accepted values take the same SetField and write-back path as every other
                    ' setter.
                    MyBase.SetField(objtmp, Value, dt750_012.Calc_KColumn.ColumnName)
                    MyBase.Item(dc) = objtmp
                End If
            End Set
        End Property

        ''' <summary>
        ''' Decimal property. The getter passes False as the flag to GetFieldDec; the setter uses
        ''' the same SetField path as the others.
        ''' </summary>
        Public Overloads Property Part() As Decimal
            Get
                Dim dc As DataColumn = dt750_012.PartColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                ' The False here is the only difference from the read-only overload below.
                Dim risultato As System.Decimal = MyBase.GetFieldDec(objtmp, dt750_012.PartColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Decimal)
                Dim dc As DataColumn = dt750_012.PartColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.PartColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of Part that passes the caller's flag to GetFieldDec. With False it
        ''' matches the plain getter exactly, and it still writes objtmp back.
        ''' </summary>
        Public Overloads ReadOnly Property Part(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim dc As DataColumn = dt750_012.PartColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Decimal = MyBase.GetFieldDec(objtmp, dt750_012.PartColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Reddito is the first of the 75 Int64 properties, and all of them share this shape. The
        ''' getter hands the raw cell and the column name to GetFieldlong with the flag False and
        ''' writes objtmp back. The setter reads the cell, lets SetField work on objtmp, and stores
        ''' the result. Long and the column's Int64 are the same type.
        ''' </summary>
        Public Overloads Property Reddito() As Long
            Get
                Dim dc As DataColumn = dt750_012.RedditoColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                ' GetFieldlong receives DBNull as it is for an unset cell; what an unset cell
                ' returns is decided by that helper.
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.RedditoColumn.ColumnName, False)
                ' This write-back runs on every read, so change events fire even when the caller
                ' only looked at the value.
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.RedditoColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                ' SetField sees the old cell value, the new Long and the column name; the cell
                ' gets objtmp as SetField leaves it.
                MyBase.SetField(objtmp, Value, dt750_012.RedditoColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of Reddito. It passes the caller's bolNegative to GetFieldlong
        ''' instead of False, so calling it with False returns the same as the plain getter. It has
        ''' no setter and still writes objtmp back.
        ''' </summary>
        Public Overloads ReadOnly Property Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.RedditoColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.RedditoColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for ReddIrpef, column index 9 in the code-built table. It works like
        ''' Reddito: GetFieldlong with False on read, SetField on write, and a cell write-back both
        ''' times.
        ''' </summary>
        Public Overloads Property ReddIrpef() As Long
            Get
                Dim dc As DataColumn = dt750_012.ReddIrpefColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.ReddIrpefColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.ReddIrpefColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.ReddIrpefColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of ReddIrpef that forwards the caller's flag to GetFieldlong. With False it
        ''' returns the same as the plain getter, and it is read-only.
        ''' </summary>
        Public Overloads ReadOnly Property ReddIrpef(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.ReddIrpefColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.ReddIrpefColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for ReddIrpefNoImpr. It finds its column through the bound field, not by
        ''' position, so reordering InitClass does not affect it.
        ''' </summary>
        Public Overloads Property ReddIrpefNoImpr() As Long
            Get
                Dim dc As DataColumn = dt750_012.ReddIrpefNoImprColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.ReddIrpefNoImprColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.ReddIrpefNoImprColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.ReddIrpefNoImprColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of ReddIrpefNoImpr; bolNegative goes straight to GetFieldlong, and
        ''' False gives the plain getter's result.
        ''' </summary>
        Public Overloads ReadOnly Property ReddIrpefNoImpr(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.ReddIrpefNoImprColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.ReddIrpefNoImprColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for RedMin, index 11 in the code-built table. It uses the same read,
        ''' write-back and SetField path as Reddito.
        ''' </summary>
        Public Overloads Property RedMin() As Long
            Get
                Dim dc As DataColumn = dt750_012.RedMinColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.RedMinColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.RedMinColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.RedMinColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of RedMin passing the caller's flag to GetFieldlong. It has no setter.
        ''' </summary>
        Public Overloads ReadOnly Property RedMin(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.RedMinColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.RedMinColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for RitAcc. A read on a new row hands DBNull to GetFieldlong, since no
        ''' Int64 column has a default.
        ''' </summary>
        Public Overloads Property RitAcc() As Long
            Get
                Dim dc As DataColumn = dt750_012.RitAccColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.RitAccColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.RitAccColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.RitAccColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of RitAcc that differs from the plain getter only in the flag it
        ''' passes.
        ''' </summary>
        Public Overloads ReadOnly Property RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.RitAccColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.RitAccColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for AltriCred, index 13, with the shared GetFieldlong and SetField path.
        ''' </summary>
        Public Overloads Property AltriCred() As Long
            Get
                Dim dc As DataColumn = dt750_012.AltriCredColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.AltriCredColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.AltriCredColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.AltriCredColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of AltriCred forwarding bolNegative; with False it is identical to the plain
        ''' getter.
        ''' </summary>
        Public Overloads ReadOnly Property AltriCred(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.AltriCredColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.AltriCredColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for CreImp_Tot. It reads the column field through dt750_012 twice, for
        ''' the DataColumn and for its name, and both refer to the same bound field.
        ''' </summary>
        Public Overloads Property CreImp_Tot() As Long
            Get
                Dim dc As DataColumn = dt750_012.CreImp_TotColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.CreImp_TotColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.CreImp_TotColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.CreImp_TotColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of CreImp_Tot that passes the caller's flag to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property CreImp_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.CreImp_TotColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.CreImp_TotColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for TassSep, index 15. The getter writes the cell back after
        ''' GetFieldlong; the setter stores objtmp after SetField.
        ''' </summary>
        Public Overloads Property TassSep() As Long
            Get
                Dim dc As DataColumn = dt750_012.TassSepColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.TassSepColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.TassSepColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.TassSepColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of TassSep with the caller's flag; it still writes the cell back, like every
        ''' getter here.
        ''' </summary>
        Public Overloads ReadOnly Property TassSep(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.TassSepColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.TassSepColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for TassSepAcc, built directly after TassSep in InitClass and accessed
        ''' the same way.
        ''' </summary>
        Public Overloads Property TassSepAcc() As Long
            Get
                Dim dc As DataColumn = dt750_012.TassSepAccColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.TassSepAccColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.TassSepAccColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.TassSepAccColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of TassSepAcc; False reproduces the plain getter.
        ''' </summary>
        Public Overloads ReadOnly Property TassSepAcc(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.TassSepAccColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.TassSepAccColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for CreImpAreeSva, the last Int64 column before the N16 group, at index
        ''' 17.
        ''' </summary>
        Public Overloads Property CreImpAreeSva() As Long
            Get
                Dim dc As DataColumn = dt750_012.CreImpAreeSvaColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.CreImpAreeSvaColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.CreImpAreeSvaColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.CreImpAreeSvaColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of CreImpAreeSva forwarding bolNegative to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property CreImpAreeSva(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.CreImpAreeSvaColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.CreImpAreeSvaColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N16Somme, which opens the N16 group at index 18. It uses the same
        ''' path as Reddito.
        ''' </summary>
        Public Overloads Property N16Somme() As Long
            Get
                Dim dc As DataColumn = dt750_012.N16SommeColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N16SommeColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N16SommeColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N16SommeColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N16Somme taking the flag for GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N16Somme(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N16SommeColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N16SommeColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N16Contr, index 19. A read raises column-change events through the
        ''' write-back.
        ''' </summary>
        Public Overloads Property N16Contr() As Long
            Get
                Dim dc As DataColumn = dt750_012.N16ContrColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N16ContrColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N16ContrColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N16ContrColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N16Contr; the flag is the only difference from the plain getter.
        ''' </summary>
        Public Overloads ReadOnly Property N16Contr(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N16ContrColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N16ContrColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N16Inden, index 20, with the shared get and set path.
        ''' </summary>
        Public Overloads Property N16Inden() As Long
            Get
                Dim dc As DataColumn = dt750_012.N16IndenColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N16IndenColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N16IndenColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N16IndenColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N16Inden forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N16Inden(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N16IndenColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N16IndenColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N16Enasarco, index 21. The setter stores whatever SetField leaves in
        ''' objtmp.
        ''' </summary>
        Public Overloads Property N16Enasarco() As Long
            Get
                Dim dc As DataColumn = dt750_012.N16EnasarcoColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N16EnasarcoColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N16EnasarcoColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N16EnasarcoColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N16Enasarco; with False it equals the plain getter.
        ''' </summary>
        Public Overloads ReadOnly Property N16Enasarco(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N16EnasarcoColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N16EnasarcoColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N19c2. It sits between N16Enasarco and N16c1 in column order, which
        ''' does not follow the numbers in the names; properties do not depend on order.
        ''' </summary>
        Public Overloads Property N19c2() As Long
            Get
                Dim dc As DataColumn = dt750_012.N19c2Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N19c2Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N19c2Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N19c2Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N19c2 passing the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property N19c2(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N19c2Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N19c2Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N16c1, index 23, with the same GetFieldlong and SetField path.
        ''' </summary>
        Public Overloads Property N16c1() As Long
            Get
                Dim dc As DataColumn = dt750_012.N16c1Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N16c1Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N16c1Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N16c1Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N16c1 forwarding bolNegative to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N16c1(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N16c1Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N16c1Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for TotOneriDeduc, index 24. Nothing in this class keeps it in step with
        ''' any other column; each property reads and writes only its own cell.
        ''' </summary>
        Public Overloads Property TotOneriDeduc() As Long
            Get
                Dim dc As DataColumn = dt750_012.TotOneriDeducColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.TotOneriDeducColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.TotOneriDeducColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.TotOneriDeducColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of TotOneriDeduc with the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property TotOneriDeduc(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.TotOneriDeducColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.TotOneriDeducColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c25, the first N17 column in InitClass order even though its
        ''' number is higher than those that follow.
        ''' </summary>
        Public Overloads Property N17c25() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c25Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c25Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c25Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c25Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c25; False yields the plain getter's value.
        ''' </summary>
        Public Overloads ReadOnly Property N17c25(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c25Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c25Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N20c2, index 26, accessed like Reddito.
        ''' </summary>
        Public Overloads Property N20c2() As Long
            Get
                Dim dc As DataColumn = dt750_012.N20c2Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N20c2Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N20c2Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N20c2Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N20c2 forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N20c2(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N20c2Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N20c2Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c10, index 27. The getter's write-back means even a read of a row
        ''' in the table raises change events.
        ''' </summary>
        Public Overloads Property N17c10() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c10Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c10Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c10Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c10Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c10 passing the caller's flag to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N17c10(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c10Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c10Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c11, index 28, with the shared get and set path.
        ''' </summary>
        Public Overloads Property N17c11() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c11Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c11Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c11Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c11Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c11; only the flag differs.
        ''' </summary>
        Public Overloads ReadOnly Property N17c11(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c11Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c11Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c12, index 29. The setter's old-value read lets SetField see the
        ''' current cell.
        ''' </summary>
        Public Overloads Property N17c12() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c12Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c12Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c12Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c12Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c12 forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17c12(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c12Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c12Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c13, index 30, with the same GetFieldlong and SetField path.
        ''' </summary>
        Public Overloads Property N17c13() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c13Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c13Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c13Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c13Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c13; with False it matches the plain getter.
        ''' </summary>
        Public Overloads ReadOnly Property N17c13(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c13Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c13Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c14, index 31. N17c15 comes much later in column order, at index
        ''' 64.
        ''' </summary>
        Public Overloads Property N17c14() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c14Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c14Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c14Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c14Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c14 passing the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17c14(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c14Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c14Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c16, index 32, accessed like Reddito.
        ''' </summary>
        Public Overloads Property N17c16() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c16Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c16Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c16Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c16Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c16 forwarding bolNegative to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N17c16(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c16Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c16Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c17, index 33. A Deleted row throws on the first cell read, before
        ''' the helper is called.
        ''' </summary>
        Public Overloads Property N17c17() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c17Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c17Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c17Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c17Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c17; the flag is its only difference.
        ''' </summary>
        Public Overloads ReadOnly Property N17c17(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c17Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c17Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c24, index 34, with the shared read-and-write-back getter.
        ''' </summary>
        Public Overloads Property N17c24() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c24Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c24Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c24Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c24Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c24 with the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17c24(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c24Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c24Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c2, index 35, placed after N17c24 in column order.
        ''' </summary>
        Public Overloads Property N17c2() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c2Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c2Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c2Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c2Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c2 forwarding bolNegative; False equals the plain getter.
        ''' </summary>
        Public Overloads ReadOnly Property N17c2(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c2Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c2Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c4, index 36. N17c3 follows it at index 37, so the numbering in
        ''' the names is not the column order.
        ''' </summary>
        Public Overloads Property N17c4() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c4Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c4Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c4Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c4Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c4 passing the flag to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N17c4(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c4Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c4Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c3, index 37, with the usual get and set path.
        ''' </summary>
        Public Overloads Property N17c3() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c3Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c3Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c3Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c3Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c3; it has no setter.
        ''' </summary>
        Public Overloads ReadOnly Property N17c3(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c3Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c3Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17MutuiImm, the first of four consecutive Mutui columns, at indexes
        ''' 38 to 41.
        ''' </summary>
        Public Overloads Property N17MutuiImm() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17MutuiImmColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17MutuiImmColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17MutuiImmColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17MutuiImmColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17MutuiImm forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17MutuiImm(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17MutuiImmColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17MutuiImmColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17MutuiMan, index 39, accessed like Reddito.
        ''' </summary>
        Public Overloads Property N17MutuiMan() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17MutuiManColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17MutuiManColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17MutuiManColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17MutuiManColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17MutuiMan; with False it returns the plain getter's value.
        ''' </summary>
        Public Overloads ReadOnly Property N17MutuiMan(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17MutuiManColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17MutuiManColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17MutuiAgr, index 40. It is independent of N17MutuiAgrNew; neither
        ''' property reads the other's cell.
        ''' </summary>
        Public Overloads Property N17MutuiAgr() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17MutuiAgrColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17MutuiAgrColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17MutuiAgrColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17MutuiAgrColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17MutuiAgr passing the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17MutuiAgr(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17MutuiAgrColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17MutuiAgrColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17MutuiAgrNew, index 41, with the shared GetFieldlong and SetField
        ''' path.
        ''' </summary>
        Public Overloads Property N17MutuiAgrNew() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17MutuiAgrNewColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17MutuiAgrNewColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17MutuiAgrNewColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17MutuiAgrNewColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17MutuiAgrNew forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17MutuiAgrNew(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17MutuiAgrNewColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17MutuiAgrNewColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17ErogCalamStraord, index 42. Its setter writes only this cell,
        ''' through SetField and the write-back.
        ''' </summary>
        Public Overloads Property N17ErogCalamStraord() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogCalamStraordColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogCalamStraordColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17ErogCalamStraordColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17ErogCalamStraordColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17ErogCalamStraord; the flag is the only change.
        ''' </summary>
        Public Overloads ReadOnly Property N17ErogCalamStraord(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogCalamStraordColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogCalamStraordColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17ErogSocc, index 43, using the same path as Reddito.
        ''' </summary>
        Public Overloads Property N17ErogSocc() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogSoccColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogSoccColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17ErogSoccColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17ErogSoccColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17ErogSocc passing the caller's flag to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N17ErogSocc(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogSoccColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogSoccColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17ErogVenezia, index 44. A read stores the cell back, so events
        ''' fire.
        ''' </summary>
        Public Overloads Property N17ErogVenezia() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogVeneziaColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogVeneziaColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17ErogVeneziaColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17ErogVeneziaColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17ErogVenezia forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17ErogVenezia(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogVeneziaColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogVeneziaColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17Spese, index 45, with the shared get and set path.
        ''' </summary>
        Public Overloads Property N17Spese() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17SpeseColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17SpeseColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17SpeseColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17SpeseColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17Spese; False gives the plain getter's result.
        ''' </summary>
        Public Overloads ReadOnly Property N17Spese(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17SpeseColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17SpeseColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17ErogStudio, index 46. The setter's result is objtmp as SetField
        ''' leaves it.
        ''' </summary>
        Public Overloads Property N17ErogStudio() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogStudioColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogStudioColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17ErogStudioColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17ErogStudioColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17ErogStudio passing the flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17ErogStudio(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogStudioColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogStudioColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17ErogSpett, index 47, accessed like Reddito.
        ''' </summary>
        Public Overloads Property N17ErogSpett() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogSpettColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogSpettColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17ErogSpettColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17ErogSpettColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17ErogSpett forwarding bolNegative to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N17ErogSpett(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogSpettColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogSpettColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17ErogMusic, index 48, with the shared GetFieldlong and SetField
        ''' path.
        ''' </summary>
        Public Overloads Property N17ErogMusic() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogMusicColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogMusicColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17ErogMusicColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17ErogMusicColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17ErogMusic; only the flag differs.
        ''' </summary>
        Public Overloads ReadOnly Property N17ErogMusic(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogMusicColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogMusicColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17ErogCalam, index 49. It is separate from N17ErogCalamStraord at
        ''' index 42, and each reads its own cell.
        ''' </summary>
        Public Overloads Property N17ErogCalam() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogCalamColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogCalamColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17ErogCalamColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17ErogCalamColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17ErogCalam passing the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogCalamColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogCalamColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17AltriOneri, index 50, with the usual read, write-back and SetField
        ''' steps.
        ''' </summary>
        Public Overloads Property N17AltriOneri() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17AltriOneriColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17AltriOneriColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17AltriOneriColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17AltriOneriColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17AltriOneri forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17AltriOneri(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17AltriOneriColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17AltriOneriColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c26, index 51, placed after the named N17 columns.
        ''' </summary>
        Public Overloads Property N17c26() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c26Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c26Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c26Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c26Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c26; with False it equals the plain getter.
        ''' </summary>
        Public Overloads ReadOnly Property N17c26(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c26Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c26Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c5, index 52. N17c5 to N17c8 follow one another at indexes 52 to
        ''' 55.
        ''' </summary>
        Public Overloads Property N17c5() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c5Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c5Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c5Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c5Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c5 passing the flag to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N17c5(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c5Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c5Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c6, index 53, accessed like Reddito.
        ''' </summary>
        Public Overloads Property N17c6() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c6Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c6Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c6Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c6Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c6 forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17c6(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c6Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c6Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c7, index 54, with the shared get and set path.
        ''' </summary>
        Public Overloads Property N17c7() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c7Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c7Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c7Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c7Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c7; only the flag differs.
        ''' </summary>
        Public Overloads ReadOnly Property N17c7(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c7Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c7Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c8, index 55. The write-back in the getter runs even when the
        ''' value is unchanged.
        ''' </summary>
        Public Overloads Property N17c8() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c8Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c8Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c8Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c8Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c8 passing the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17c8(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c8Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c8Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c37, index 56, between N17c8 and N17c38 in column order.
        ''' </summary>
        Public Overloads Property N17c37() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c37Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c37Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c37Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c37Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c37 forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17c37(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c37Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c37Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c38, index 57, with the shared GetFieldlong and SetField path.
        ''' </summary>
        Public Overloads Property N17c38() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c38Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c38Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c38Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c38Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c38; False reproduces the plain getter.
        ''' </summary>
        Public Overloads ReadOnly Property N17c38(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c38Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c38Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c22, index 58. N17c22 and N17c23 sit together at indexes 58 and
        ''' 59.
        ''' </summary>
        Public Overloads Property N17c22() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c22Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c22Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c22Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c22Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c22 passing the flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17c22(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c22Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c22Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c23, index 59, accessed like Reddito.
        ''' </summary>
        Public Overloads Property N17c23() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c23Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c23Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c23Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c23Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c23 forwarding bolNegative to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N17c23(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c23Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c23Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17Verde, index 60. The setter reads the old cell before SetField
        ''' runs.
        ''' </summary>
        Public Overloads Property N17Verde() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17VerdeColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17VerdeColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17VerdeColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17VerdeColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17Verde; only the flag changes.
        ''' </summary>
        Public Overloads ReadOnly Property N17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17VerdeColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17VerdeColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17VerdeCond, index 61, independent of N17Verde's cell.
        ''' </summary>
        Public Overloads Property N17VerdeCond() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17VerdeCondColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17VerdeCondColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17VerdeCondColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17VerdeCondColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17VerdeCond passing the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17VerdeCondColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17VerdeCondColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17ErogONLUS, index 62, with the shared get and set path.
        ''' </summary>
        Public Overloads Property N17ErogONLUS() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogONLUSColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogONLUSColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17ErogONLUSColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17ErogONLUSColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17ErogONLUS forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogONLUSColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogONLUSColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17ErogOV, index 63. A read raises column-change events through the
        ''' write-back.
        ''' </summary>
        Public Overloads Property N17ErogOV() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogOVColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogOVColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17ErogOVColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17ErogOVColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17ErogOV; with False it matches the plain getter.
        ''' </summary>
        Public Overloads ReadOnly Property N17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17ErogOVColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17ErogOVColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c15, index 64, far from N17c14 at index 31 in column order.
        ''' </summary>
        Public Overloads Property N17c15() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c15Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c15Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c15Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c15Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c15 passing the flag to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N17c15(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c15Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c15Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c18, index 65. N17c18 to N17c21 run at indexes 65 to 68.
        ''' </summary>
        Public Overloads Property N17c18() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c18Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c18Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c18Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c18Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c18 forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17c18(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c18Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c18Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c19, index 66, accessed like Reddito.
        ''' </summary>
        Public Overloads Property N17c19() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c19Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c19Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c19Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c19Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c19; only the flag differs.
        ''' </summary>
        Public Overloads ReadOnly Property N17c19(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c19Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c19Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c20, index 67, with the shared GetFieldlong and SetField path.
        ''' </summary>
        Public Overloads Property N17c20() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c20Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c20Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c20Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c20Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c20 passing the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17c20(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c20Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c20Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c21, index 68. Its setter stores objtmp after SetField, like every
        ''' setter here.
        ''' </summary>
        Public Overloads Property N17c21() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c21Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c21Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c21Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c21Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c21 forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17c21(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c21Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c21Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N25, index 69, the only N25 column, placed among the N17 columns.
        ''' </summary>
        Public Overloads Property N25() As Long
            Get
                Dim dc As DataColumn = dt750_012.N25Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N25Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N25Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N25Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N25; False gives the plain getter's result.
        ''' </summary>
        Public Overloads ReadOnly Property N25(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N25Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N25Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c28, index 70, with the shared get and set path.
        ''' </summary>
        Public Overloads Property N17c28() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c28Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c28Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c28Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c28Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c28 passing the flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17c28(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c28Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c28Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for TotOneriDetr, index 71. Like TotOneriDeduc, it reads and writes only
        ''' its own cell, and nothing here recomputes it.
        ''' </summary>
        Public Overloads Property TotOneriDetr() As Long
            Get
                Dim dc As DataColumn = dt750_012.TotOneriDetrColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.TotOneriDetrColumn.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.TotOneriDetrColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.TotOneriDetrColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of TotOneriDetr forwarding bolNegative to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property TotOneriDetr(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.TotOneriDetrColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.TotOneriDetrColumn.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c29, index 72, the first of eight consecutive columns N17c29 to
        ''' N17c36.
        ''' </summary>
        Public Overloads Property N17c29() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c29Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c29Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c29Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c29Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c29; only the flag differs.
        ''' </summary>
        Public Overloads ReadOnly Property N17c29(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c29Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c29Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c30, index 73, accessed like Reddito.
        ''' </summary>
        Public Overloads Property N17c30() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c30Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c30Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c30Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c30Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c30 passing the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17c30(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c30Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c30Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c31, index 74. The getter writes the cell back before returning.
        ''' </summary>
        Public Overloads Property N17c31() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c31Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c31Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c31Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c31Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c31 forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17c31(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c31Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c31Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c32, index 75, with the shared GetFieldlong and SetField path.
        ''' </summary>
        Public Overloads Property N17c32() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c32Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c32Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c32Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c32Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c32; with False it equals the plain getter.
        ''' </summary>
        Public Overloads ReadOnly Property N17c32(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c32Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c32Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c33, index 76, using the same path as Reddito.
        ''' </summary>
        Public Overloads Property N17c33() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c33Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c33Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c33Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c33Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c33 passing the flag to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N17c33(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c33Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c33Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c34, index 77. The setter's write-back is the single point where
        ''' the cell changes.
        ''' </summary>
        Public Overloads Property N17c34() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c34Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c34Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c34Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c34Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c34 forwarding bolNegative.
        ''' </summary>
        Public Overloads ReadOnly Property N17c34(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c34Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c34Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c35, index 78, with the shared get and set path.
        ''' </summary>
        Public Overloads Property N17c35() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c35Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c35Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c35Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c35Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c35; only the flag differs.
        ''' </summary>
        Public Overloads ReadOnly Property N17c35(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c35Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c35Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c36, index 79, the last of the N17c29 to N17c36 run.
        ''' </summary>
        Public Overloads Property N17c36() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c36Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c36Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c36Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c36Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c36 passing the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property N17c36(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c36Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c36Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c40, index 80. N17c40 to N17c42 are the last Int64 columns.
        ''' </summary>
        Public Overloads Property N17c40() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c40Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c40Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c40Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c40Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c40 forwarding bolNegative to GetFieldlong.
        ''' </summary>
        Public Overloads ReadOnly Property N17c40(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c40Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c40Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c41, index 81, accessed like Reddito.
        ''' </summary>
        Public Overloads Property N17c41() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c41Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c41Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c41Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c41Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Overload of N17c41; False reproduces the plain getter.
        ''' </summary>
        Public Overloads ReadOnly Property N17c41(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c41Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c41Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' Int64 property for N17c42, index 82, the last Int64 column, with the same GetFieldlong
        ''' and SetField path.
        ''' </summary>
        Public Overloads Property N17c42() As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c42Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c42Column.ColumnName, False)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Long)
                Dim dc As DataColumn = dt750_012.N17c42Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.N17c42Column.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of N17c42 passing the caller's flag; it also writes the cell back.
        ''' </summary>
        Public Overloads ReadOnly Property N17c42(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As DataColumn = dt750_012.N17c42Column
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int64 = MyBase.GetFieldlong(objtmp, dt750_012.N17c42Column.ColumnName, bolNegative)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
        End Property
        ''' <summary>
        ''' String property for the third key column, at most 3 characters. On a row in the table, a
        ''' write-back that duplicates another row's full key throws ConstraintException, and a
        ''' longer string throws ArgumentException.
        ''' </summary>
        Public Overloads Property Sys_NumArc() As String
            Get
                Dim dc As DataColumn = dt750_012.Sys_NumArcColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.String = MyBase.GetFieldString(objtmp, dt750_012.Sys_NumArcColumn.ColumnName)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As String)
                Dim dc As DataColumn = dt750_012.Sys_NumArcColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                ' SetField works on the old value, and the write below applies MaxLength and the
                ' key constraint.
                MyBase.SetField(objtmp, Value, dt750_012.Sys_NumArcColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property
        ''' <summary>
        ''' Int32 property read through GetFieldInt. The column numbers itself, but this setter can
        ''' overwrite the number. The column has no unique constraint of its own, so a repeated
        ''' value is not rejected by this table.
        ''' </summary>
        Public Overloads Property Sys_Identity() As Int32
            Get
                Dim dc As DataColumn = dt750_012.Sys_IdentityColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int32 = MyBase.GetFieldInt(objtmp, dt750_012.Sys_IdentityColumn.ColumnName)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Int32)
                Dim dc As DataColumn = dt750_012.Sys_IdentityColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                MyBase.SetField(objtmp, Value, dt750_012.Sys_IdentityColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property
        ''' <summary>
        ''' Int32 property read through GetFieldInt. The column refuses DBNull and has no default,
        ''' so it must be filled, here or through the cell, before Add_750_012Row will accept the
        ''' row.
        ''' </summary>
        Public Overloads Property Sys_NumDic() As Int32
            Get
                Dim dc As DataColumn = dt750_012.Sys_NumDicColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                Dim risultato As System.Int32 = MyBase.GetFieldInt(objtmp, dt750_012.Sys_NumDicColumn.ColumnName)
                MyBase.Item(dc) = objtmp
                Return risultato
            End Get
            Set(ByVal Value As Int32)
                Dim dc As DataColumn = dt750_012.Sys_NumDicColumn
                Dim objtmp As Object
                objtmp = MyBase.Item(dc)
                ' Once the row is in the table, this write is checked against AllowDBNull False.
                MyBase.SetField(objtmp, Value, dt750_012.Sys_NumDicColumn.ColumnName)
                MyBase.Item(dc) = objtmp
            End Set
        End Property

    End Class
End Class
