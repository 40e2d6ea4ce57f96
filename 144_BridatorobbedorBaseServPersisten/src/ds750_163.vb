' A typed DataSet holding one table named 750_163, whose rows carry string, Int16, Int64 and Int32
' fields exposed as typed properties. The outer class builds or restores the table. The nested
' table class defines the columns, the five-column key and row creation. The nested row class
' reads and writes each field through helpers of DataRowBase. Column objects are cached in fields,
' so the dataset and the table must call InitVars after any step that replaces their columns, such
' as deserialization or cloning, or the typed accessors use stale or Nothing references.
Imports System
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.ComponentModel


''' <summary>
''' Marked serializable so the runtime can call the protected constructor that takes
''' SerializationInfo. The step-through attribute makes the debugger skip over these members.
''' </summary>
<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_163
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the single table. It is set by InitClass or InitVars and returned by the
    ''' _750_163 property, so it is Nothing when no table named 750_163 is present.
    ''' </summary>
    Private dt750_163 As _750_163DataTable

    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization path. When info carries an XmlSchema string, the schema is read into a
    ''' scratch DataSet and a typed table with the same name is added empty. Merge with
    ''' MissingSchemaAction.Add then copies the missing columns into it, and InitVars binds the
    ''' column fields. Without a schema the table is built from scratch by InitClass. Either way
    ''' GetSerializationData then loads the stored data into the prepared schema.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If strSchema IsNot Nothing Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If ds.Tables("750_163") IsNot Nothing Then
                ' This table constructor does not call InitClass, so the table starts with no
                ' columns and receives them only from the Merge below. If the schema has no such
                ' table, none is added and InitVars leaves the field Nothing.
                Me.Tables.Add(New _750_163DataTable(ds.Tables("750_163")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Data.MissingSchemaAction.Add)
            ' Must run after Merge, because only then do the named columns exist for InitVars to
            ' find.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        Me.GetSerializationData(info, context)
    End Sub


    ''' <summary>
    ''' Rebinds the dataset field to whatever table is now named 750_163 and, when one exists, lets
    ''' it rebind its own column fields. The CType throws if a table by that name is not of the
    ''' typed class.
    ''' </summary>
    Friend Sub InitVars()
   dt750_163 = CType(Me.Tables("750_163"), _750_163DataTable)
      If Not dt750_163 Is Nothing Then
         dt750_163.InitVars()
      End If
    End Sub

    ''' <summary>
    ''' Used by the default constructor and by deserialization without a schema. EnforceConstraints
    ''' set to True makes the unique key below checked whenever a row is added or changed.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_163"
        Me.EnforceConstraints = True

   dt750_163 = New _750_163DataTable()
   Tables.Add(dt750_163)


    End Sub

    ''' <summary>
    ''' Both overrides return False, so the Tables and Relations properties report that they need no
    ''' serialization; the constructors rebuild them instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function


    ''' <summary>
    ''' Linear scan comparing each table's exact runtime type, so a subclass of objtype does not
    ''' match. Returns the first match, or Nothing when no table has that type.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim tab As DataTable
        For Each tab In Me.Tables
            If tab.GetType.Equals(objtype) Then
                Return tab
            End If
        Next
        Return Nothing
    End Function


   Public ReadOnly Property _750_163() As _750_163DataTable
        Get
            Return dt750_163
        End Get
    End Property

   ''' <summary>
   ''' The base Clone copies the schema without rows into a new ds750_163. InitVars then re-reads
   ''' the cached table and column fields from the copy, so they refer to the copy's own table.
   ''' </summary>
   Public Overrides Function Clone() As DataSet
      Dim cln As ds750_163 = CType(MyBase.Clone, ds750_163)
    cln.InitVars()
      Return cln
    End Function

''' <summary>
''' Typed table for 750_163. Column objects are created in InitClass or looked up in InitVars, then
''' kept in private fields that the row class reads through the Column properties.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_163DataTable
        Inherits DataTableBase
      Implements System.Collections.IEnumerable

      Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcTipoRedd As DataColumn
        Private dcAnno As DataColumn
        Private dcReddInd As DataColumn
        Private dcRitAcc As DataColumn
        Private dcProvenienza As DataColumn
        Private dcProCodFis As DataColumn
        Private dcProStato As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

      ''' <summary>
      ''' Constructor for fresh tables. The base receives the fixed table name, and InitClass adds
      ''' all seventeen columns and the key.
      ''' </summary>
      Friend Sub New()
         MyBase.New("750_163")
         Me.InitClass()
         ' Both constructors assign the same values to these base-class settings, so a table built
         ' either way carries identical settings.
         NomeDatabase = "BNSTUDIO-2024"
YearForDbUnico = "2024"
Schema = ""
OrdineAggiornamento = 0
ProgramNs = "obbedor"
      End Sub

        ''' <summary>
        ''' Takes only the name of the given table; no columns, rows or constraints are copied. The
        ''' caller must add the schema, as the dataset does by Merge, and then call InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
YearForDbUnico = "2024"
Schema = ""
OrdineAggiornamento = 0
ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Each column is looked up by name. A column missing from the table leaves bridator field
        ''' Nothing, along with the row properties that read through it.
        ''' </summary>
        Friend Sub InitVars()
         dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcTipoRedd = MyBase.Columns("TipoRedd")
            dcAnno = MyBase.Columns("Anno")
            dcReddInd = MyBase.Columns("ReddInd")
            dcRitAcc = MyBase.Columns("RitAcc")
            dcProvenienza = MyBase.Columns("Provenienza")
            dcProCodFis = MyBase.Columns("ProCodFis")
            dcProStato = MyBase.Columns("ProStato")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Builds the schema. String columns get a MaxLength, so the DataColumn rejects a longer
        ''' value when it is set; for example, a two-character FLAG is refused because its limit is
        ''' 1. Numeric columns have no limit.
        ''' </summary>
        Private Sub InitClass()
         dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
         dcFLAG.MaxLength = 1
         MyBase.Columns.Add(dcFLAG)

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
         ' ChiavePadreDic, ChiavePadreCustom and ChiaveCustom carry the PK extended property.
         ' Sys_NumArc and Sys_Identity belong to the key constraint below but do not carry it.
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

         dcTipoRedd = New DataColumn("TipoRedd", GetType(System.String), Nothing, System.Data.MappingType.Element)
         dcTipoRedd.MaxLength = 1
         MyBase.Columns.Add(dcTipoRedd)

         dcAnno = New DataColumn("Anno", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcAnno)

         dcReddInd = New DataColumn("ReddInd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcReddInd)

         dcRitAcc = New DataColumn("RitAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcRitAcc)

         dcProvenienza = New DataColumn("Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcProvenienza)

         dcProCodFis = New DataColumn("ProCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
         dcProCodFis.MaxLength = 11
         MyBase.Columns.Add(dcProCodFis)

         dcProStato = New DataColumn("ProStato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(dcProStato)

         dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
         dcSys_NumArc.MaxLength = 3
         MyBase.Columns.Add(dcSys_NumArc)

         ' Sys_Identity is filled by the table itself. With seed 1 and step 1, the first new row
         ' gets 1, the next gets 2, and so on, so callers need not set it for rows created here.
         dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
         dcSys_Identity.AllowDBNull = False
         dcSys_Identity.AutoIncrement = True
         dcSys_Identity.AutoIncrementSeed = 1
         dcSys_Identity.AutoIncrementStep = 1
         MyBase.Columns.Add(dcSys_Identity)

         dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
         ' Sys_NumDic has no default and disallows null, so a row must get a value before it can
         ' be added to the table.
         dcSys_NumDic.AllowDBNull = False
         MyBase.Columns.Add(dcSys_NumDic)

         ' The final True makes this unique constraint the table's primary key, which is what
         ' Rows.Find in FindByKey searches. Primary-key columns also reject nulls, so each added
         ' row needs all five values, and no two rows may share the same combination.
         MyBase.Constraints.Add(New UniqueConstraint("Uqc750_163", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))
        End Sub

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

      Public ReadOnly Property TipoReddColumn() As DataColumn
         Get
            Return dcTipoRedd
         End Get
      End Property

      Public ReadOnly Property AnnoColumn() As DataColumn
         Get
            Return dcAnno
         End Get
      End Property

      Public ReadOnly Property ReddIndColumn() As DataColumn
         Get
            Return dcReddInd
         End Get
      End Property

      Public ReadOnly Property RitAccColumn() As DataColumn
         Get
            Return dcRitAcc
         End Get
      End Property

      Public ReadOnly Property ProvenienzaColumn() As DataColumn
         Get
            Return dcProvenienza
         End Get
      End Property

      Public ReadOnly Property ProCodFisColumn() As DataColumn
         Get
            Return dcProCodFis
         End Get
      End Property

      Public ReadOnly Property ProStatoColumn() As DataColumn
         Get
            Return dcProStato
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
      ''' Row count that includes rows marked deleted but not yet accepted, since it reads
      ''' Rows.Count directly.
      ''' </summary>
      Public ReadOnly Property Count() As Integer
         Get
            Return MyBase.Rows.Count
         End Get
      End Property

      ''' <summary>
      ''' Zero-based index into Rows. An index outside 0 to Count - 1 throws from the underlying
      ''' collection.
      ''' </summary>
      Public Default ReadOnly Property Item(ByVal index As Integer) As _750_163Row
         Get
            Return CType(Me.Rows(index), _750_163Row)
         End Get
      End Property

        ''' <summary>
        ''' The base clone copies the columns and constraints without rows. InitVars afterwards
        ''' binds this copy's fields to its own columns by name.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
         Dim cln As _750_163DataTable = CType(MyBase.Clone, _750_163DataTable)
            cln.InitVars()
            Return cln
        End Function


        ''' <summary>
        ''' Returns a detached row of the typed class, which NewRowFromBuilder below makes possible.
        ''' The row joins the table only through Add_750_163Row.
        ''' </summary>
        Public Function New_750_163Row() As _750_163Row
            Return CType(MyBase.NewRow, _750_163Row)
        End Function

        Public Sub Remove_750_163Row(ByVal row As _750_163Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding runs the table's checks. A row whose five key values match an existing row, or
        ''' whose Sys_NumDic is null, is refused with an exception.
        ''' </summary>
        Public Sub Add_750_163Row(ByVal row As _750_163Row)
            MyBase.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function


        ''' <summary>
        ''' Together with GetRowType, this makes each row the table creates a _750_163Row, which the
        ''' casts in Item and New_750_163Row rely on.
        ''' </summary>
        Protected Overloads Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_163Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_163Row)
        End Function

        ''' <summary>
        ''' Values must follow the key's column order: ChiavePadreDic, ChiavePadreCustom,
        ''' ChiaveCustom, Sys_NumArc, Sys_Identity. Returns Nothing when no row matches all five.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_163Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_163Row)
        End Function


    End Class


''' <summary>
''' Typed row. Each property reads or writes its column through the DataRowBase helpers, passing the
''' current value and the column name. The TipoRedd and Provenienza setters filter values first.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_163Row
        Inherits DataRowBase

        Private dt750_163 As _750_163DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        ' The owning table is cached once, and every property reads bridator column through this field.
        dt750_163 = CType(Me.Table, _750_163DataTable)

        End Sub

      Public Property FLAG() As String
         Get
            Return MyBase.GetFieldString(Me(dt750_163.FLAGColumn), dt750_163.FLAGColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(Me(dt750_163.FLAGColumn), Value, dt750_163.FLAGColumn.ColumnName)
         End Set
      End Property

      Public Property DatVar() As String
         Get
            Return MyBase.GetFieldString(Me(dt750_163.DatVarColumn), dt750_163.DatVarColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(Me(dt750_163.DatVarColumn), Value, dt750_163.DatVarColumn.ColumnName)
         End Set
      End Property

      Public Property OraVar() As String
         Get
            Return MyBase.GetFieldString(Me(dt750_163.OraVarColumn), dt750_163.OraVarColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(Me(dt750_163.OraVarColumn), Value, dt750_163.OraVarColumn.ColumnName)
         End Set
      End Property

      Public Property FlagEdit() As String
         Get
            Return MyBase.GetFieldString(Me(dt750_163.FlagEditColumn), dt750_163.FlagEditColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(Me(dt750_163.FlagEditColumn), Value, dt750_163.FlagEditColumn.ColumnName)
         End Set
      End Property

      Public Property ChiavePadreDic() As String
         Get
            Return MyBase.GetFieldString(Me(dt750_163.ChiavePadreDicColumn), dt750_163.ChiavePadreDicColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(Me(dt750_163.ChiavePadreDicColumn), Value, dt750_163.ChiavePadreDicColumn.ColumnName)
         End Set
      End Property

      Public Property ChiavePadreCustom() As String
         Get
            Return MyBase.GetFieldString(Me(dt750_163.ChiavePadreCustomColumn), dt750_163.ChiavePadreCustomColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(Me(dt750_163.ChiavePadreCustomColumn), Value, dt750_163.ChiavePadreCustomColumn.ColumnName)
         End Set
      End Property

      Public Property ChiaveCustom() As String
         Get
            Return MyBase.GetFieldString(Me(dt750_163.ChiaveCustomColumn), dt750_163.ChiaveCustomColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(Me(dt750_163.ChiaveCustomColumn), Value, dt750_163.ChiaveCustomColumn.ColumnName)
         End Set
      End Property

      Public Property TipoRedd() As String
         Get
            Return MyBase.GetFieldString(Me(dt750_163.TipoReddColumn), dt750_163.TipoReddColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
                ' The value is accepted only if bridator text appears in this list, meaning a space or
                ' A to G. Otherwise a message box is shown and the field keeps bridator old value. No
                ' exception reaches the caller.
                If Not " |A|B|C|D|E|F|G".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoRedd della tabella 750_163", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_163.TipoReddColumn), Value, dt750_163.TipoReddColumn.ColumnName)
                End If
            End Set
      End Property

      Public Property Anno() As Short
         Get
            Return MyBase.GetFieldShort(Me(dt750_163.AnnoColumn), dt750_163.AnnoColumn.ColumnName)
         End Get
         Set(ByVal Value As Short)
            MyBase.SetField(Me(dt750_163.AnnoColumn), Value, dt750_163.AnnoColumn.ColumnName)
         End Set
      End Property

      Public Property ReddInd() As Long
         Get
            Return MyBase.GetFieldlong(Me(dt750_163.ReddIndColumn), dt750_163.ReddIndColumn.ColumnName)
         End Get
         Set(ByVal Value As Long)
            MyBase.SetField(Me(dt750_163.ReddIndColumn), Value, dt750_163.ReddIndColumn.ColumnName)
         End Set
      End Property


      ''' <summary>
      ''' Read-only overload that passes bolNegative on to GetFieldlong. The plain ReddInd property
      ''' calls the same helper without it, and RitAcc has the same pair.
      ''' </summary>
      Public ReadOnly Property ReddInd(ByVal bolNegative As Boolean) As Long
         Get
             Return MyBase.GetFieldlong(Me(dt750_163.ReddIndColumn), dt750_163.ReddIndColumn.ColumnName, bolNegative)
         End Get
      End Property

      Public Property RitAcc() As Long
         Get
             Return MyBase.GetFieldlong(Me(dt750_163.RitAccColumn), dt750_163.RitAccColumn.ColumnName)
         End Get
         Set(ByVal Value As Long)
            MyBase.SetField(Me(dt750_163.RitAccColumn), Value, dt750_163.RitAccColumn.ColumnName)
         End Set
      End Property


      Public ReadOnly Property RitAcc(ByVal bolNegative As Boolean) As Long
         Get
             Return MyBase.GetFieldlong(Me(dt750_163.RitAccColumn), dt750_163.RitAccColumn.ColumnName, bolNegative)
         End Get
      End Property


      Public Property Provenienza() As Short
         Get
            Return MyBase.GetFieldShort(Me(dt750_163.ProvenienzaColumn), dt750_163.ProvenienzaColumn.ColumnName)
         End Get
         Set(ByVal Value As Short)
                ' Same kind of check as TipoRedd, matching the value's decimal text against the
                ' text 0|1. For example, 1 gives "1", which is found, so it is stored. 2 gives
                ' "2", which is not found, so a message box appears and the field is unchanged.
                If Not "0|1".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_163", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_163.ProvenienzaColumn), Value, dt750_163.ProvenienzaColumn.ColumnName)
                End If
            End Set
      End Property

      Public Property ProCodFis() As String
         Get
            Return MyBase.GetFieldString(Me(dt750_163.ProCodFisColumn), dt750_163.ProCodFisColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(Me(dt750_163.ProCodFisColumn), Value, dt750_163.ProCodFisColumn.ColumnName)
         End Set
      End Property

      Public Property ProStato() As Short
         Get
            Return MyBase.GetFieldShort(Me(dt750_163.ProStatoColumn), dt750_163.ProStatoColumn.ColumnName)
         End Get
         Set(ByVal Value As Short)
            MyBase.SetField(Me(dt750_163.ProStatoColumn), Value, dt750_163.ProStatoColumn.ColumnName)
         End Set
      End Property

      Public Property Sys_NumArc() As String
         Get
            Return MyBase.GetFieldString(Me(dt750_163.Sys_NumArcColumn), dt750_163.Sys_NumArcColumn.ColumnName)
         End Get
         Set(ByVal Value As String)
            MyBase.SetField(Me(dt750_163.Sys_NumArcColumn), Value, dt750_163.Sys_NumArcColumn.ColumnName)
         End Set
      End Property

      ''' <summary>
      ''' Setting this by hand replaces the auto-increment value, and the result must still keep the
      ''' five-column key unique.
      ''' </summary>
      Public Property Sys_Identity() As Integer
         Get
            Return MyBase.GetFieldInt(Me(dt750_163.Sys_IdentityColumn), dt750_163.Sys_IdentityColumn.ColumnName)
         End Get
         Set(ByVal Value As Integer)
            MyBase.SetField(Me(dt750_163.Sys_IdentityColumn), Value, dt750_163.Sys_IdentityColumn.ColumnName)
         End Set
      End Property

      Public Property Sys_NumDic() As Integer
         Get
            Return MyBase.GetFieldInt(Me(dt750_163.Sys_NumDicColumn), dt750_163.Sys_NumDicColumn.ColumnName)
         End Get
         Set(ByVal Value As Integer)
            MyBase.SetField(Me(dt750_163.Sys_NumDicColumn), Value, dt750_163.Sys_NumDicColumn.ColumnName)
         End Set
      End Property
   End Class

End Class
