' Defines a typed DataSet holding one table of 45 columns: 5 strings, 39 decimals and one
' auto-numbered integer. It also defines the typed table class that creates and caches those
' columns, and a typed row class that reads and writes each cell through helpers inherited from
' DataRowBase. A new instance builds its structure in code through the two InitClass methods. A
' deserialized instance rebuilds it from a schema string and then calls InitVars to bind the
' cached column fields by name. Row properties reach their cells only through the table's cached
' columns, so those fields must be bound before any row is read or written.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Collections.Generic
Imports System.Xml
Imports Bridator.Framework.Base
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Runtime.Serialization
Imports System.ComponentModel

''' <summary>
''' Typed DataSet that holds the single table "750_224" and exposes it through the _750_224
''' property. A new instance builds bridator columns in code. A deserialized instance rebuilds bridator
''' structure from the "XmlSchema" entry of the serialization info and then loads the data.
''' </summary>
<Serializable(), _
   System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_224
   Inherits DataSetBase

   ''' <summary>
   ''' Cached reference to the typed table. InitClass sets it on a new instance and InitVars sets it
   ''' after deserialization or cloning. The _750_224 property returns it, and it stays Nothing if
   ''' no table of that name was loaded.
   ''' </summary>
   Private dt750_224 As _750_224DataTable

   ''' <summary>
   ''' Parameterless constructor used for a fresh, empty DataSet. It builds the whole structure in
   ''' code rather than reading any schema.
   ''' </summary>
   Public Sub New()
      InitClass()
   End Sub

   ''' <summary>
   ''' Deserialization constructor. The serialization info must contain an "XmlSchema" entry,
   ''' because GetValue throws a SerializationException for a missing key. Structure is restored
   ''' first and the rows afterwards by GetSerializationData at the end.
   ''' </summary>
   Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

      ' CStr on the boxed value keeps a null entry as Nothing, which is what selects the InitClass
      ' branch below.
      Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))

      ' A schema string present means the structure travels with the data. A Nothing schema falls
      ' back to the code-defined columns of InitClass.
      If (strSchema IsNot Nothing) Then

         ' Scratch DataSet that only ever receives the schema, never rows. Its tables serve as the
         ' template that the Merge below copies into this instance.
         Dim ds As New DataSet()
         ' ReadXmlSchema builds tables, columns and constraints from the schema text alone. Any
         ' column defined in code but absent from the schema will not exist afterwards.
         ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))

         ' Only a table named exactly "750_224" gets the typed wrapper. The wrapper starts with a
         ' name and no columns; bridator columns arrive through the Merge below.
         If (ds.Tables("750_224") IsNot Nothing) Then
            Tables.Add(New _750_224DataTable(ds.Tables("750_224")))
         End If


         ' Name and constraint checking are copied from the schema before the Merge, so the merged
         ' structure is held to the same EnforceConstraints setting as the serialized DataSet.
         DataSetName = ds.DataSetName
         EnforceConstraints = ds.EnforceConstraints
         ' Because the typed wrapper with the same name is already in Tables, Merge matches it by
         ' name and MissingSchemaAction.Add adds the schema's columns to it instead of creating a
         ' plain DataTable. The False argument means current values are not preserved over
         ' incoming ones. Since the scratch DataSet holds no rows, only structure is copied here.
         Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
         ' Must come after the Merge. Until then the typed table has no columns, and binding the
         ' cached fields earlier would leave every one of them Nothing.
         InitVars()
      Else
         ' No schema, so the structure is built in code exactly as for a new instance.
         InitClass()
      End If

      ' Runs last, once the tables and columns exist, so the serialized rows have columns to load
      ' into. Called before the structure is in place, the data would find no matching columns.
      MyBase.GetSerializationData(info, context)

   End Sub

   ''' <summary>
   ''' Rebinds the DataSet's cached table field and then the table's column fields. Clone and the
   ''' deserialization constructor both depend on it to point at objects owned by the instance they
   ''' act on.
   ''' </summary>
   Friend Sub InitVars()

      ' If a table named "750_224" exists but is not a _750_224DataTable, this CType throws an
      ' InvalidCastException. If no such table exists, the field becomes Nothing.
      dt750_224 = CType(Tables("750_224"), _750_224DataTable)
      ' Guards the table-level rebinding, so a DataSet loaded without this table still completes
      ' construction with a Nothing table reference.
      If dt750_224 IsNot Nothing Then
         dt750_224.InitVars()
      End If
   End Sub

   Private Sub InitClass()
      ' Fixed name used for a code-built instance. A deserialized instance takes its name from the
      ' schema instead.
      DataSetName = "ds750_224"
      ' With constraints enforced, adding a second row with an existing ChiavePadre value raises a
      ' ConstraintException at once.
      EnforceConstraints = True
      ' The parameterless table constructor runs its own InitClass, so the table arrives with all
      ' 45 columns and the unique key already in place.
      dt750_224 = New _750_224DataTable()
      Tables.Add(dt750_224)
   End Sub

   ''' <summary>
   ''' Returning False keeps the Tables collection out of designer code serialization; the structure
   ''' comes from InitClass or the XmlSchema entry instead.
   ''' </summary>
   Protected Overrides Function ShouldSerializeTables() As Boolean
      Return False
   End Function

   ''' <summary>
   ''' Same reasoning as ShouldSerializeTables. No relations are defined in code, so there are none
   ''' for the designer to persist.
   ''' </summary>
   Protected Overrides Function ShouldSerializeRelations() As Boolean
      Return False
   End Function

   ''' <summary>
   ''' Scans Tables in collection order and returns the first table whose runtime type equals
   ''' objtype exactly. A derived type does not match its base. With no match it returns Nothing.
   ''' For example, passing GetType(_750_224DataTable) returns the cached typed table. Passing a
   ''' DataTable type that does not inherit DataTableBase would match but then fail in the cast.
   ''' </summary>
   Public Function GetTabellaByType(ByVal objtype As Type) As Serv_DefBase.DataTableBase
      For Each foundTable As DataTable In Me.Tables
         ' Object.Equals on two Type objects compares exact runtime types, unlike TypeOf ... Is,
         ' which would also accept subclasses.
         If Object.Equals(foundTable.GetType(), objtype) Then
            Return CType(foundTable, Serv_DefBase.DataTableBase)
         End If
      Next
      ' Also reached when Tables is empty, so callers must test for Nothing.
      Return Nothing
   End Function
   ''' <summary>
   ''' Returns the cached field rather than looking the table up by name. It is only current after
   ''' InitClass or InitVars has run on this instance.
   ''' </summary>
   Public ReadOnly Property _750_224() As _750_224DataTable
      Get
         Return dt750_224
      End Get
   End Property

   ''' <summary>
   ''' The base Clone copies structure without rows. InitVars points the clone's cached table and
   ''' column fields at bridator own objects, so bridator typed accessors do not reach back into this
   ''' instance.
   ''' </summary>
   Public Overrides Function Clone() As DataSet
      Dim cln As ds750_224 = CType(MyBase.Clone(), ds750_224)
      cln.InitVars()
      Return cln
   End Function

   ''' <summary>
   ''' Typed table with one cached DataColumn field per column. It enumerates bridator rows untyped, and
   ''' looks rows up by ChiavePadre, the only key column.
   ''' </summary>
   <System.Diagnostics.DebuggerStepThrough()> _
   Public Class _750_224DataTable
      Inherits DataTableBase
      Implements IEnumerable

      ''' <summary>
      ''' One cached DataColumn per column, set in the same order by InitClass and InitVars. The
      ''' public column properties and every row accessor read these fields instead of searching the
      ''' Columns collection by name.
      ''' </summary>
      Private dcFLAG As DataColumn
      Private dcDatVar As DataColumn
      Private dcOraVar As DataColumn
      Private dcFlagEdit As DataColumn
      Private dcChiavePadre As DataColumn
      Private dcE_Impon1_Ini As DataColumn
      Private dcE_Impon1_Fin As DataColumn
      Private dcE_Deduz1 As DataColumn
      Private dcE_Impon2_Ini As DataColumn
      Private dcE_Impon2_Fin As DataColumn
      Private dcE_Deduz2 As DataColumn
      Private dcE_Impon3_Ini As DataColumn
      Private dcE_Impon3_Fin As DataColumn
      Private dcE_Deduz3 As DataColumn
      Private dcE_Impon4_Ini As DataColumn
      Private dcE_Impon4_Fin As DataColumn
      Private dcE_Deduz4 As DataColumn
      Private dcE_LimReg01 As DataColumn
      Private dcE_LimReg02 As DataColumn
      Private dcE_LimReg03 As DataColumn
      Private dcE_LimReg04 As DataColumn
      Private dcE_LimReg05 As DataColumn
      Private dcE_LimReg06 As DataColumn
      Private dcE_LimReg07 As DataColumn
      Private dcE_LimReg08 As DataColumn
      Private dcE_LimReg09 As DataColumn
      Private dcE_LimReg10 As DataColumn
      Private dcE_LimReg11 As DataColumn
      Private dcE_LimReg12 As DataColumn
      Private dcE_LimReg13 As DataColumn
      Private dcE_LimReg14 As DataColumn
      Private dcE_LimReg15 As DataColumn
      Private dcE_LimReg16 As DataColumn
      Private dcE_LimReg17 As DataColumn
      Private dcE_LimReg18 As DataColumn
      Private dcE_LimReg19 As DataColumn
      Private dcE_LimReg20 As DataColumn
      Private dcE_LimReg21 As DataColumn
      Private dcE_DedLavDip As DataColumn
      Private dcE_LimComPos As DataColumn
      Private dcE_DeduzBase1 As DataColumn
      Private dcE_DeduzBase2 As DataColumn
      Private dcE_DeduzBase3 As DataColumn
      Private dcE_DeduzBase4 As DataColumn
      Private dcSys_Identity As DataColumn

      ''' <summary>
      ''' Full constructor. It names the table, builds all 45 columns and the unique key, then sets
      ''' the DataTableBase properties. This is the path both the DataSet's InitClass and a fresh
      ''' table use.
      ''' </summary>
      Friend Sub New()
         MyBase.New("750_224")
         InitClass()
         ' The same five property values are assigned in the schema-based constructor below. A
         ' change here must be repeated there, or tables built on the two paths will differ.
         Me.NomeDatabase = "TELROTRO-2024"
         Me.YearForDbUnico = "2024"
         Me.Schema = ""
         Me.OrdineAggiornamento = 0
         Me.ProgramNs = "obbedor"
      End Sub

      ''' <summary>
      ''' Schema-based constructor. It copies only the source table's name; columns, constraints and
      ''' rows from that table are not taken here. The cached column fields stay Nothing until
      ''' InitVars runs after the columns have been merged in.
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
      ''' Rebinds every cached column field by name. The DataColumnCollection indexer returns
      ''' Nothing for a name it does not find, so a column missing from a loaded schema leaves bridator
      ''' field Nothing. The matching row property then fails on first use. The names here must
      ''' match those in InitClass exactly.
      ''' </summary>
      Friend Sub InitVars()

         dcFLAG = MyBase.Columns("FLAG")
         dcDatVar = MyBase.Columns("DatVar")
         dcOraVar = MyBase.Columns("OraVar")
         dcFlagEdit = MyBase.Columns("FlagEdit")
         dcChiavePadre = MyBase.Columns("ChiavePadre")
         dcE_Impon1_Ini = MyBase.Columns("E_Impon1_Ini")
         dcE_Impon1_Fin = MyBase.Columns("E_Impon1_Fin")
         dcE_Deduz1 = MyBase.Columns("E_Deduz1")
         dcE_Impon2_Ini = MyBase.Columns("E_Impon2_Ini")
         dcE_Impon2_Fin = MyBase.Columns("E_Impon2_Fin")
         dcE_Deduz2 = MyBase.Columns("E_Deduz2")
         dcE_Impon3_Ini = MyBase.Columns("E_Impon3_Ini")
         dcE_Impon3_Fin = MyBase.Columns("E_Impon3_Fin")
         dcE_Deduz3 = MyBase.Columns("E_Deduz3")
         dcE_Impon4_Ini = MyBase.Columns("E_Impon4_Ini")
         dcE_Impon4_Fin = MyBase.Columns("E_Impon4_Fin")
         dcE_Deduz4 = MyBase.Columns("E_Deduz4")
         dcE_LimReg01 = MyBase.Columns("E_LimReg01")
         dcE_LimReg02 = MyBase.Columns("E_LimReg02")
         dcE_LimReg03 = MyBase.Columns("E_LimReg03")
         dcE_LimReg04 = MyBase.Columns("E_LimReg04")
         dcE_LimReg05 = MyBase.Columns("E_LimReg05")
         dcE_LimReg06 = MyBase.Columns("E_LimReg06")
         dcE_LimReg07 = MyBase.Columns("E_LimReg07")
         dcE_LimReg08 = MyBase.Columns("E_LimReg08")
         dcE_LimReg09 = MyBase.Columns("E_LimReg09")
         dcE_LimReg10 = MyBase.Columns("E_LimReg10")
         dcE_LimReg11 = MyBase.Columns("E_LimReg11")
         dcE_LimReg12 = MyBase.Columns("E_LimReg12")
         dcE_LimReg13 = MyBase.Columns("E_LimReg13")
         dcE_LimReg14 = MyBase.Columns("E_LimReg14")
         dcE_LimReg15 = MyBase.Columns("E_LimReg15")
         dcE_LimReg16 = MyBase.Columns("E_LimReg16")
         dcE_LimReg17 = MyBase.Columns("E_LimReg17")
         dcE_LimReg18 = MyBase.Columns("E_LimReg18")
         dcE_LimReg19 = MyBase.Columns("E_LimReg19")
         dcE_LimReg20 = MyBase.Columns("E_LimReg20")
         dcE_LimReg21 = MyBase.Columns("E_LimReg21")
         dcE_DedLavDip = MyBase.Columns("E_DedLavDip")
         dcE_LimComPos = MyBase.Columns("E_LimComPos")
         dcE_DeduzBase1 = MyBase.Columns("E_DeduzBase1")
         dcE_DeduzBase2 = MyBase.Columns("E_DeduzBase2")
         dcE_DeduzBase3 = MyBase.Columns("E_DeduzBase3")
         dcE_DeduzBase4 = MyBase.Columns("E_DeduzBase4")
         dcSys_Identity = MyBase.Columns("Sys_Identity")


      End Sub

      ''' <summary>
      ''' Builds every column in a fixed order, so column ordinals 0 to 44 follow this sequence, and
      ''' adds the key constraint last, once its column exists. Each field is assigned before its
      ''' column is added, so InitVars is not needed after this method.
      ''' </summary>
      Private Sub InitClass()

         ' The four-argument DataColumn form passes Nothing as the expression, so the column
         ' stores values instead of computing them. MappingType.Element writes it as a child
         ' element in XML.
         dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
         ' MaxLength is enforced by DataColumn when a value is assigned. A one-character string is
         ' accepted, and a two-character one raises an ArgumentException.
         dcFLAG.MaxLength = 1
         MyBase.Columns.Add(dcFLAG)

         ' Capped at 6 characters, so a 7-character value such as "ABCDEFG" is rejected when
         ' assigned.
         dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
         dcDatVar.MaxLength = 6
         MyBase.Columns.Add(dcDatVar)

         ' Capped at 4 characters. Values longer than that are refused when the cell is set, not
         ' silently truncated.
         dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
         dcOraVar.MaxLength = 4
         MyBase.Columns.Add(dcOraVar)

         dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
         dcFlagEdit.MaxLength = 1
         MyBase.Columns.Add(dcFlagEdit)

         ' Key column, capped at 3 characters. The uniqueness and primary-key role come from the
         ' constraint at the end of this method, not from this line.
         dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
         dcChiavePadre.MaxLength = 3
         ' The extended property is only a marker stored on the column. DataColumn does not act on
         ' it, so removing it leaves the constraint and FindByKey unaffected within this class.
         dcChiavePadre.ExtendedProperties.Add("PK", True)
         MyBase.Columns.Add(dcChiavePadre)

         ' First of 39 decimal columns. None sets MaxLength, AllowDBNull or a default, so a new
         ' row holds DBNull in each until a value is assigned.
         dcE_Impon1_Ini = New DataColumn("E_Impon1_Ini", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Impon1_Ini)

         dcE_Impon1_Fin = New DataColumn("E_Impon1_Fin", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Impon1_Fin)

         dcE_Deduz1 = New DataColumn("E_Deduz1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Deduz1)

         dcE_Impon2_Ini = New DataColumn("E_Impon2_Ini", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Impon2_Ini)

         dcE_Impon2_Fin = New DataColumn("E_Impon2_Fin", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Impon2_Fin)

         dcE_Deduz2 = New DataColumn("E_Deduz2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Deduz2)

         dcE_Impon3_Ini = New DataColumn("E_Impon3_Ini", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Impon3_Ini)

         dcE_Impon3_Fin = New DataColumn("E_Impon3_Fin", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Impon3_Fin)

         dcE_Deduz3 = New DataColumn("E_Deduz3", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Deduz3)

         dcE_Impon4_Ini = New DataColumn("E_Impon4_Ini", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Impon4_Ini)

         dcE_Impon4_Fin = New DataColumn("E_Impon4_Fin", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Impon4_Fin)

         dcE_Deduz4 = New DataColumn("E_Deduz4", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_Deduz4)

         ' Start of the 21 E_LimReg columns, numbered 01 to 21 with two-digit suffixes. InitVars
         ' and the row class must use the same spelling, including the leading zero.
         dcE_LimReg01 = New DataColumn("E_LimReg01", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg01)

         dcE_LimReg02 = New DataColumn("E_LimReg02", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg02)

         dcE_LimReg03 = New DataColumn("E_LimReg03", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg03)

         dcE_LimReg04 = New DataColumn("E_LimReg04", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg04)

         dcE_LimReg05 = New DataColumn("E_LimReg05", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg05)

         dcE_LimReg06 = New DataColumn("E_LimReg06", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg06)

         dcE_LimReg07 = New DataColumn("E_LimReg07", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg07)

         dcE_LimReg08 = New DataColumn("E_LimReg08", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg08)

         dcE_LimReg09 = New DataColumn("E_LimReg09", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg09)

         dcE_LimReg10 = New DataColumn("E_LimReg10", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg10)

         dcE_LimReg11 = New DataColumn("E_LimReg11", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg11)

         dcE_LimReg12 = New DataColumn("E_LimReg12", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg12)

         dcE_LimReg13 = New DataColumn("E_LimReg13", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg13)

         dcE_LimReg14 = New DataColumn("E_LimReg14", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg14)

         dcE_LimReg15 = New DataColumn("E_LimReg15", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg15)

         dcE_LimReg16 = New DataColumn("E_LimReg16", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg16)

         dcE_LimReg17 = New DataColumn("E_LimReg17", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg17)

         dcE_LimReg18 = New DataColumn("E_LimReg18", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg18)

         dcE_LimReg19 = New DataColumn("E_LimReg19", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg19)

         dcE_LimReg20 = New DataColumn("E_LimReg20", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg20)

         dcE_LimReg21 = New DataColumn("E_LimReg21", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimReg21)

         ' These two decimal columns break the numbered pattern. They are added after E_LimReg21,
         ' so their ordinals are 38 and 39.
         dcE_DedLavDip = New DataColumn("E_DedLavDip", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_DedLavDip)

         dcE_LimComPos = New DataColumn("E_LimComPos", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_LimComPos)

         dcE_DeduzBase1 = New DataColumn("E_DeduzBase1", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_DeduzBase1)

         dcE_DeduzBase2 = New DataColumn("E_DeduzBase2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_DeduzBase2)

         dcE_DeduzBase3 = New DataColumn("E_DeduzBase3", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_DeduzBase3)

         dcE_DeduzBase4 = New DataColumn("E_DeduzBase4", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcE_DeduzBase4)

         ' Only the integer column and the only one marked non-nullable, so every row needs a
         ' value here. Auto-increment supplies it, because a row cannot be added while this cell
         ' is DBNull.
         dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
         dcSys_Identity.AllowDBNull = False
         ' With seed 1 and step 1, the first NewRow on a freshly built table gets 1 and the next
         ' gets 2. The number is taken when the row is created, so a row that is made but never
         ' added still uses up its value.
         dcSys_Identity.AutoIncrement = True
         dcSys_Identity.AutoIncrementSeed = 1
         dcSys_Identity.AutoIncrementStep = 1
         MyBase.Columns.Add(dcSys_Identity)

         ' The True argument makes this unique constraint the table's primary key. That lets
         ' Rows.Find in FindByKey search on ChiavePadre, and makes a duplicate key fail on Add
         ' while constraints are enforced.
         Constraints.Add(New UniqueConstraint("Uqc750_224", New DataColumn() {dcChiavePadre}, True))
      End Sub

      ''' <summary>
      ''' Each column property returns the cached field without a lookup. On a table built from a
      ''' schema lacking that column, it returns Nothing.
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
      ''' Used by the row class for both reads and writes of the key. Changing a key value on an
      ''' added row is checked against the unique constraint at that moment.
      ''' </summary>
      Public ReadOnly Property ChiavePadreColumn() As DataColumn
         Get
            Return dcChiavePadre
         End Get
      End Property

      Public ReadOnly Property E_Impon1_IniColumn() As DataColumn
         Get
            Return dcE_Impon1_Ini
         End Get
      End Property

      Public ReadOnly Property E_Impon1_FinColumn() As DataColumn
         Get
            Return dcE_Impon1_Fin
         End Get
      End Property

      Public ReadOnly Property E_Deduz1Column() As DataColumn
         Get
            Return dcE_Deduz1
         End Get
      End Property

      Public ReadOnly Property E_Impon2_IniColumn() As DataColumn
         Get
            Return dcE_Impon2_Ini
         End Get
      End Property

      Public ReadOnly Property E_Impon2_FinColumn() As DataColumn
         Get
            Return dcE_Impon2_Fin
         End Get
      End Property

      Public ReadOnly Property E_Deduz2Column() As DataColumn
         Get
            Return dcE_Deduz2
         End Get
      End Property

      Public ReadOnly Property E_Impon3_IniColumn() As DataColumn
         Get
            Return dcE_Impon3_Ini
         End Get
      End Property

      Public ReadOnly Property E_Impon3_FinColumn() As DataColumn
         Get
            Return dcE_Impon3_Fin
         End Get
      End Property

      Public ReadOnly Property E_Deduz3Column() As DataColumn
         Get
            Return dcE_Deduz3
         End Get
      End Property

      Public ReadOnly Property E_Impon4_IniColumn() As DataColumn
         Get
            Return dcE_Impon4_Ini
         End Get
      End Property

      Public ReadOnly Property E_Impon4_FinColumn() As DataColumn
         Get
            Return dcE_Impon4_Fin
         End Get
      End Property

      Public ReadOnly Property E_Deduz4Column() As DataColumn
         Get
            Return dcE_Deduz4
         End Get
      End Property

      Public ReadOnly Property E_LimReg01Column() As DataColumn
         Get
            Return dcE_LimReg01
         End Get
      End Property

      Public ReadOnly Property E_LimReg02Column() As DataColumn
         Get
            Return dcE_LimReg02
         End Get
      End Property

      Public ReadOnly Property E_LimReg03Column() As DataColumn
         Get
            Return dcE_LimReg03
         End Get
      End Property

      Public ReadOnly Property E_LimReg04Column() As DataColumn
         Get
            Return dcE_LimReg04
         End Get
      End Property

      Public ReadOnly Property E_LimReg05Column() As DataColumn
         Get
            Return dcE_LimReg05
         End Get
      End Property

      Public ReadOnly Property E_LimReg06Column() As DataColumn
         Get
            Return dcE_LimReg06
         End Get
      End Property

      Public ReadOnly Property E_LimReg07Column() As DataColumn
         Get
            Return dcE_LimReg07
         End Get
      End Property

      Public ReadOnly Property E_LimReg08Column() As DataColumn
         Get
            Return dcE_LimReg08
         End Get
      End Property

      Public ReadOnly Property E_LimReg09Column() As DataColumn
         Get
            Return dcE_LimReg09
         End Get
      End Property

      Public ReadOnly Property E_LimReg10Column() As DataColumn
         Get
            Return dcE_LimReg10
         End Get
      End Property

      Public ReadOnly Property E_LimReg11Column() As DataColumn
         Get
            Return dcE_LimReg11
         End Get
      End Property

      Public ReadOnly Property E_LimReg12Column() As DataColumn
         Get
            Return dcE_LimReg12
         End Get
      End Property

      Public ReadOnly Property E_LimReg13Column() As DataColumn
         Get
            Return dcE_LimReg13
         End Get
      End Property

      Public ReadOnly Property E_LimReg14Column() As DataColumn
         Get
            Return dcE_LimReg14
         End Get
      End Property

      Public ReadOnly Property E_LimReg15Column() As DataColumn
         Get
            Return dcE_LimReg15
         End Get
      End Property

      Public ReadOnly Property E_LimReg16Column() As DataColumn
         Get
            Return dcE_LimReg16
         End Get
      End Property

      Public ReadOnly Property E_LimReg17Column() As DataColumn
         Get
            Return dcE_LimReg17
         End Get
      End Property

      Public ReadOnly Property E_LimReg18Column() As DataColumn
         Get
            Return dcE_LimReg18
         End Get
      End Property

      Public ReadOnly Property E_LimReg19Column() As DataColumn
         Get
            Return dcE_LimReg19
         End Get
      End Property

      Public ReadOnly Property E_LimReg20Column() As DataColumn
         Get
            Return dcE_LimReg20
         End Get
      End Property

      Public ReadOnly Property E_LimReg21Column() As DataColumn
         Get
            Return dcE_LimReg21
         End Get
      End Property

      Public ReadOnly Property E_DedLavDipColumn() As DataColumn
         Get
            Return dcE_DedLavDip
         End Get
      End Property

      Public ReadOnly Property E_LimComPosColumn() As DataColumn
         Get
            Return dcE_LimComPos
         End Get
      End Property

      Public ReadOnly Property E_DeduzBase1Column() As DataColumn
         Get
            Return dcE_DeduzBase1
         End Get
      End Property

      Public ReadOnly Property E_DeduzBase2Column() As DataColumn
         Get
            Return dcE_DeduzBase2
         End Get
      End Property

      Public ReadOnly Property E_DeduzBase3Column() As DataColumn
         Get
            Return dcE_DeduzBase3
         End Get
      End Property

      Public ReadOnly Property E_DeduzBase4Column() As DataColumn
         Get
            Return dcE_DeduzBase4
         End Get
      End Property

      ''' <summary>
      ''' Row accessors for Sys_Identity go through this property, as for every other column, so a
      ''' rename must be applied in InitClass, InitVars and here together.
      ''' </summary>
      Public ReadOnly Property Sys_IdentityColumn() As DataColumn
         Get
            Return dcSys_Identity
         End Get
      End Property

      ''' <summary>
      ''' Rows.Count includes rows marked Deleted, so this can be larger than the number of rows a
      ''' caller would see as live.
      ''' </summary>
      Public ReadOnly Property Count() As Integer
         Get
            Return MyBase.Rows.Count
         End Get
      End Property


      ''' <summary>
      ''' Positional access in the order rows sit in the collection. An index below zero or at Count
      ''' or above throws an IndexOutOfRangeException from the row collection.
      ''' </summary>
      Default Public ReadOnly Property Item(ByVal index As Integer) As _750_224Row
         Get
            Return CType(MyBase.Rows(index), _750_224Row)
         End Get
      End Property

      ''' <summary>
      ''' The base Clone builds a new table of the same type. InitVars then points the clone's
      ''' cached column fields at the clone's own columns, so its column properties and rows do not
      ''' read this table's DataColumn objects.
      ''' </summary>
      Public Overrides Function Clone() As DataTable
         Dim cln As _750_224DataTable = CType(MyBase.Clone(), _750_224DataTable)
         cln.InitVars()
         Return cln
      End Function

      ''' <summary>
      ''' The returned row is detached and already holds bridator Sys_Identity value. It is not part of
      ''' Rows and is not checked against the key until Add_750_224Row is called.
      ''' </summary>
      Public Function New_750_224Row() As _750_224Row

         ' NewRow builds the row through NewRowFromBuilder, which is why the cast to _750_224Row
         ' succeeds.
         Return CType(Me.NewRow, _750_224Row)

      End Function

      ''' <summary>
      ''' Rows.Remove takes the row out of the table entirely, with no Deleted state kept. Unlike
      ''' row.Delete, this leaves nothing for a later change pass to find.
      ''' </summary>
      Public Sub Remove_750_224Row(ByVal row As _750_224Row)
         Rows.Remove(row)
      End Sub

      ''' <summary>
      ''' Adding runs the constraint checks. A row from another table, a row already added, or a
      ''' duplicate ChiavePadre makes this call throw.
      ''' </summary>
      Public Sub Add_750_224Row(ByVal row As _750_224Row)
         Rows.Add(row)
      End Sub

      ''' <summary>
      ''' Yields the rows as untyped objects, including rows marked Deleted. Callers cast each one
      ''' to _750_224Row and check bridator RowState.
      ''' </summary>
      Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
         Return MyBase.Rows.GetEnumerator
      End Function

      ''' <summary>
      ''' Override used by NewRow and by loading. Every row this table creates is a _750_224Row,
      ''' which the casts in Item and FindByKey rely on.
      ''' </summary>
      Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
         Return New _750_224Row(builder)
      End Function

      ''' <summary>
      ''' Reports the typed row class to the DataTable infrastructure so it matches what
      ''' NewRowFromBuilder creates.
      ''' </summary>
      Protected Overrides Function GetRowType() As System.Type
         Return GetType(_750_224Row)
      End Function

      ''' <summary>
      ''' Searches the primary key built from ChiavePadre and returns Nothing when no row matches. A
      ''' table without a primary key makes Rows.Find throw a MissingPrimaryKeyException.
      ''' </summary>
      Public Function FindByKey(ByVal ChiavePadre As String) As _750_224Row
         Return CType(Rows.Find(New Object() {ChiavePadre}), _750_224Row)
      End Function
   End Class

   ''' <summary>
   ''' Typed row with 84 properties. Each of the 39 decimal columns has a read/write property and a
   ''' read-only overload taking a Boolean. The 5 strings and the integer have one property each.
   ''' Every accessor reaches its cell through the table's column properties, never by ordinal.
   ''' </summary>
   <System.Diagnostics.DebuggerStepThrough()> _
   Public Class _750_224Row
      Inherits DataRowBase

      ''' <summary>
      ''' Reference to the owning typed table, taken once when the row is built. Every accessor goes
      ''' through it to get both the DataColumn and its name.
      ''' </summary>
      Private dt750_224 As _750_224DataTable

      ''' <summary>
      ''' Only the table creates rows, through NewRowFromBuilder, because the DataRowBuilder comes
      ''' from the DataTable infrastructure.
      ''' </summary>
      Friend Sub New(ByVal rb As DataRowBuilder)
         MyBase.New(rb)
         ' The builder has already attached the row to its table, so Me.Table is set here. The
         ' cast holds because only _750_224DataTable creates this row type.
         dt750_224 = CType(Me.Table, _750_224DataTable)
      End Sub

      ''' <summary>
      ''' String accessor pattern. The getter hands the cell value read by DataColumn, plus the
      ''' column name, to GetFieldString, so how DBNull becomes a string is decided there.
      ''' </summary>
      Public Property FLAG() As String
         Get
            ' Reading a row marked Deleted through the row indexer throws a
            ' DeletedRowInaccessibleException before GetFieldString is reached.
            Return MyBase.GetFieldString(MyBase.Item(dt750_224.FLAGColumn), dt750_224.FLAGColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            ' The setter passes the cell expression, the new value and the column name to
            ' SetField. The column's MaxLength check still applies when the value is stored.
            MyBase.SetField(MyBase.Item(dt750_224.FLAGColumn), Value, dt750_224.FLAGColumn.ColumnName)
         End Set
      End Property

      Public Property DatVar() As String
         Get
            Return MyBase.GetFieldString(MyBase.Item(dt750_224.DatVarColumn), dt750_224.DatVarColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(MyBase.Item(dt750_224.DatVarColumn), Value, dt750_224.DatVarColumn.ColumnName)
         End Set
      End Property

      Public Property OraVar() As String
         Get
            Return MyBase.GetFieldString(MyBase.Item(dt750_224.OraVarColumn), dt750_224.OraVarColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(MyBase.Item(dt750_224.OraVarColumn), Value, dt750_224.OraVarColumn.ColumnName)
         End Set
      End Property

      Public Property FlagEdit() As String
         Get
            Return MyBase.GetFieldString(MyBase.Item(dt750_224.FlagEditColumn), dt750_224.FlagEditColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(MyBase.Item(dt750_224.FlagEditColumn), Value, dt750_224.FlagEditColumn.ColumnName)
         End Set
      End Property

      ''' <summary>
      ''' Key accessor. Writing it on a row already in the table re-checks uniqueness, so setting an
      ''' existing key on a second row throws while constraints are enforced.
      ''' </summary>
      Public Property ChiavePadre() As String
         Get
            ' Read on a row from FindByKey, this returns the same key that was searched for, via
            ' GetFieldString.
            Return MyBase.GetFieldString(MyBase.Item(dt750_224.ChiavePadreColumn), dt750_224.ChiavePadreColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            ' On a detached row from New_750_224Row, this sets the key before Add_750_224Row
            ' checks it against the rows already present.
            MyBase.SetField(MyBase.Item(dt750_224.ChiavePadreColumn), Value, dt750_224.ChiavePadreColumn.ColumnName)
         End Set
      End Property

      ''' <summary>
      ''' The plain getter passes False to GetFieldDec. The indexed overload below lets the caller
      ''' pass bridator own flag. Every decimal property in this class follows the same pattern.
      ''' </summary>
      Public Property E_Impon1_Ini() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon1_IniColumn), dt750_224.E_Impon1_IniColumn.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            ' Decimal setter pattern shared by all 39 decimal columns: the new value goes to
            ' SetField with the cell expression and column name, exactly as for strings.
            MyBase.SetField(MyBase.Item(dt750_224.E_Impon1_IniColumn), Value, dt750_224.E_Impon1_IniColumn.ColumnName)
         End Set
      End Property

      ''' <summary>
      ''' Read-only, and shares bridator name with the read/write property above. Visual Basic chooses
      ''' between the two by whether a Boolean argument is supplied.
      ''' </summary>
      Public ReadOnly Property E_Impon1_Ini(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon1_IniColumn), dt750_224.E_Impon1_IniColumn.ColumnName, bolNegative)
         End Get
      End Property

      ''' <summary>
      ''' Same getter and setter shape as E_Impon1_Ini, bound to its own column. Only the column
      ''' property differs from one decimal pair to the next.
      ''' </summary>
      Public Property E_Impon1_Fin() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon1_FinColumn), dt750_224.E_Impon1_FinColumn.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Impon1_FinColumn), Value, dt750_224.E_Impon1_FinColumn.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Impon1_Fin(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon1_FinColumn), dt750_224.E_Impon1_FinColumn.ColumnName, bolNegative)
         End Get
      End Property

      ''' <summary>
      ''' Each column number 1 to 4 has three decimals in the order _Ini, _Fin and then E_Deduz,
      ''' following their order in InitClass.
      ''' </summary>
      Public Property E_Deduz1() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Deduz1Column), dt750_224.E_Deduz1Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Deduz1Column), Value, dt750_224.E_Deduz1Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Deduz1(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Deduz1Column), dt750_224.E_Deduz1Column.ColumnName, bolNegative)
         End Get
      End Property

      ''' <summary>
      ''' The plain getter always passes False. A caller that wants the other treatment must use the
      ''' overload with an explicit Boolean argument.
      ''' </summary>
      Public Property E_Impon2_Ini() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon2_IniColumn), dt750_224.E_Impon2_IniColumn.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Impon2_IniColumn), Value, dt750_224.E_Impon2_IniColumn.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Impon2_Ini(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon2_IniColumn), dt750_224.E_Impon2_IniColumn.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_Impon2_Fin() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon2_FinColumn), dt750_224.E_Impon2_FinColumn.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Impon2_FinColumn), Value, dt750_224.E_Impon2_FinColumn.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Impon2_Fin(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon2_FinColumn), dt750_224.E_Impon2_FinColumn.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_Deduz2() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Deduz2Column), dt750_224.E_Deduz2Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Deduz2Column), Value, dt750_224.E_Deduz2Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Deduz2(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Deduz2Column), dt750_224.E_Deduz2Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_Impon3_Ini() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon3_IniColumn), dt750_224.E_Impon3_IniColumn.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Impon3_IniColumn), Value, dt750_224.E_Impon3_IniColumn.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Impon3_Ini(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon3_IniColumn), dt750_224.E_Impon3_IniColumn.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_Impon3_Fin() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon3_FinColumn), dt750_224.E_Impon3_FinColumn.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Impon3_FinColumn), Value, dt750_224.E_Impon3_FinColumn.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Impon3_Fin(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon3_FinColumn), dt750_224.E_Impon3_FinColumn.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_Deduz3() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Deduz3Column), dt750_224.E_Deduz3Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Deduz3Column), Value, dt750_224.E_Deduz3Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Deduz3(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Deduz3Column), dt750_224.E_Deduz3Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_Impon4_Ini() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon4_IniColumn), dt750_224.E_Impon4_IniColumn.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Impon4_IniColumn), Value, dt750_224.E_Impon4_IniColumn.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Impon4_Ini(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon4_IniColumn), dt750_224.E_Impon4_IniColumn.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_Impon4_Fin() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon4_FinColumn), dt750_224.E_Impon4_FinColumn.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Impon4_FinColumn), Value, dt750_224.E_Impon4_FinColumn.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Impon4_Fin(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Impon4_FinColumn), dt750_224.E_Impon4_FinColumn.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_Deduz4() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Deduz4Column), dt750_224.E_Deduz4Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_Deduz4Column), Value, dt750_224.E_Deduz4Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_Deduz4(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_Deduz4Column), dt750_224.E_Deduz4Column.ColumnName, bolNegative)
         End Get
      End Property

      ''' <summary>
      ''' Start of the 21 E_LimReg pairs. Each binds to the column whose two-digit suffix matches
      ''' its name, so E_LimReg01 reads E_LimReg01Column and never ordinal 1.
      ''' </summary>
      Public Property E_LimReg01() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg01Column), dt750_224.E_LimReg01Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg01Column), Value, dt750_224.E_LimReg01Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg01(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg01Column), dt750_224.E_LimReg01Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg02() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg02Column), dt750_224.E_LimReg02Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg02Column), Value, dt750_224.E_LimReg02Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg02(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg02Column), dt750_224.E_LimReg02Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg03() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg03Column), dt750_224.E_LimReg03Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg03Column), Value, dt750_224.E_LimReg03Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg03(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg03Column), dt750_224.E_LimReg03Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg04() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg04Column), dt750_224.E_LimReg04Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg04Column), Value, dt750_224.E_LimReg04Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg04(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg04Column), dt750_224.E_LimReg04Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg05() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg05Column), dt750_224.E_LimReg05Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg05Column), Value, dt750_224.E_LimReg05Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg05(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg05Column), dt750_224.E_LimReg05Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg06() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg06Column), dt750_224.E_LimReg06Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg06Column), Value, dt750_224.E_LimReg06Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg06(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg06Column), dt750_224.E_LimReg06Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg07() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg07Column), dt750_224.E_LimReg07Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg07Column), Value, dt750_224.E_LimReg07Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg07(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg07Column), dt750_224.E_LimReg07Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg08() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg08Column), dt750_224.E_LimReg08Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg08Column), Value, dt750_224.E_LimReg08Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg08(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg08Column), dt750_224.E_LimReg08Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg09() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg09Column), dt750_224.E_LimReg09Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg09Column), Value, dt750_224.E_LimReg09Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg09(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg09Column), dt750_224.E_LimReg09Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg10() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg10Column), dt750_224.E_LimReg10Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg10Column), Value, dt750_224.E_LimReg10Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg10(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg10Column), dt750_224.E_LimReg10Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg11() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg11Column), dt750_224.E_LimReg11Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg11Column), Value, dt750_224.E_LimReg11Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg11(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg11Column), dt750_224.E_LimReg11Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg12() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg12Column), dt750_224.E_LimReg12Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg12Column), Value, dt750_224.E_LimReg12Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg12(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg12Column), dt750_224.E_LimReg12Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg13() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg13Column), dt750_224.E_LimReg13Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg13Column), Value, dt750_224.E_LimReg13Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg13(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg13Column), dt750_224.E_LimReg13Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg14() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg14Column), dt750_224.E_LimReg14Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg14Column), Value, dt750_224.E_LimReg14Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg14(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg14Column), dt750_224.E_LimReg14Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg15() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg15Column), dt750_224.E_LimReg15Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg15Column), Value, dt750_224.E_LimReg15Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg15(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg15Column), dt750_224.E_LimReg15Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg16() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg16Column), dt750_224.E_LimReg16Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg16Column), Value, dt750_224.E_LimReg16Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg16(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg16Column), dt750_224.E_LimReg16Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg17() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg17Column), dt750_224.E_LimReg17Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg17Column), Value, dt750_224.E_LimReg17Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg17(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg17Column), dt750_224.E_LimReg17Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg18() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg18Column), dt750_224.E_LimReg18Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg18Column), Value, dt750_224.E_LimReg18Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg18(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg18Column), dt750_224.E_LimReg18Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg19() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg19Column), dt750_224.E_LimReg19Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg19Column), Value, dt750_224.E_LimReg19Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg19(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg19Column), dt750_224.E_LimReg19Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg20() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg20Column), dt750_224.E_LimReg20Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg20Column), Value, dt750_224.E_LimReg20Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg20(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg20Column), dt750_224.E_LimReg20Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimReg21() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg21Column), dt750_224.E_LimReg21Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimReg21Column), Value, dt750_224.E_LimReg21Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimReg21(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimReg21Column), dt750_224.E_LimReg21Column.ColumnName, bolNegative)
         End Get
      End Property

      ''' <summary>
      ''' Like every decimal accessor, this reads through the cached column, so on a table whose
      ''' schema lacked this column the getter fails, while the other columns still work.
      ''' </summary>
      Public Property E_DedLavDip() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_DedLavDipColumn), dt750_224.E_DedLavDipColumn.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_DedLavDipColumn), Value, dt750_224.E_DedLavDipColumn.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_DedLavDip(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_DedLavDipColumn), dt750_224.E_DedLavDipColumn.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_LimComPos() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimComPosColumn), dt750_224.E_LimComPosColumn.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_LimComPosColumn), Value, dt750_224.E_LimComPosColumn.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_LimComPos(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_LimComPosColumn), dt750_224.E_LimComPosColumn.ColumnName, bolNegative)
         End Get
      End Property

      ''' <summary>
      ''' Four E_DeduzBase pairs, numbered 1 to 4, end the decimal columns. They were added last
      ''' before Sys_Identity in InitClass.
      ''' </summary>
      Public Property E_DeduzBase1() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_DeduzBase1Column), dt750_224.E_DeduzBase1Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_DeduzBase1Column), Value, dt750_224.E_DeduzBase1Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_DeduzBase1(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_DeduzBase1Column), dt750_224.E_DeduzBase1Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_DeduzBase2() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_DeduzBase2Column), dt750_224.E_DeduzBase2Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_DeduzBase2Column), Value, dt750_224.E_DeduzBase2Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_DeduzBase2(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_DeduzBase2Column), dt750_224.E_DeduzBase2Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_DeduzBase3() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_DeduzBase3Column), dt750_224.E_DeduzBase3Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_DeduzBase3Column), Value, dt750_224.E_DeduzBase3Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_DeduzBase3(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_DeduzBase3Column), dt750_224.E_DeduzBase3Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property E_DeduzBase4() As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_DeduzBase4Column), dt750_224.E_DeduzBase4Column.ColumnName, False)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.SetField(MyBase.Item(dt750_224.E_DeduzBase4Column), Value, dt750_224.E_DeduzBase4Column.ColumnName)
         End Set
      End Property

      Public ReadOnly Property E_DeduzBase4(ByVal bolNegative As Boolean) As Decimal
         Get
            Return MyBase.GetFieldDec(MyBase.Item(dt750_224.E_DeduzBase4Column), dt750_224.E_DeduzBase4Column.ColumnName, bolNegative)
         End Get
      End Property

      Public Property Sys_Identity() As Integer
         Get
            ' GetFieldInt takes the raw cell and the column name. After NewRow the cell already
            ' holds the next auto-increment value, so the getter works before the row is added.
            Return MyBase.GetFieldInt(MyBase.Item(dt750_224.Sys_IdentityColumn), dt750_224.Sys_IdentityColumn.ColumnName)
         End Get
         Set(ByVal Value As Integer)
            ' Setting a value by hand does not move the auto-increment counter back. A later
            ' NewRow still takes the next number in sequence, even if it equals a value set here.
            MyBase.SetField(MyBase.Item(dt750_224.Sys_IdentityColumn), Value, dt750_224.Sys_IdentityColumn.ColumnName)
         End Set
      End Property

   End Class

End Class
