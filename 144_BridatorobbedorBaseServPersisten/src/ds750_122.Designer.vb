Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase

<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_122
    Inherits DataSetBase
    Private dt750_122 As _750_122DataTable
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        Dim schema As String
        schema = info.GetValue("XmlSchema", GetType(String))
        If Not (schema Is Nothing) Then
            Dim ds As New DataSet
            ds.ReadXmlSchema(New XmlTextReader(New IO.StringReader(schema)))
            If (ds.Tables("750_122") IsNot Nothing) Then
                Tables.Add(New _750_122DataTable(ds.Tables("750_122")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        Me.GetSerializationData(info, context)
    End Sub
    Friend Sub InitVars()
        Me.dt750_122 = CType(Me.Tables("750_122"), _750_122DataTable)
        If dt750_122 IsNot Nothing Then
            dt750_122.InitVars()
        End If
    End Sub
    Private Sub InitClass()
        Me.DataSetName = "ds750_122"
        Me.EnforceConstraints = True

        Me.dt750_122 = New _750_122DataTable
        Tables.Add(Me.dt750_122)
    End Sub
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        For Each dt As DataTable In Me.Tables
            If Equals(dt.GetType, objtype) Then
                Return dt
            End If
        Next
        Return Nothing
    End Function
    Public ReadOnly Property _750_122() As _750_122DataTable
        Get
            Return dt750_122
        End Get
    End Property
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_122 = CType(MyBase.Clone, ds750_122)
        cln.InitVars()
        Return cln

    End Function
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_122DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadreDic As System.Data.DataColumn
        Private dcChiavePadreCustom As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcN17c11 As System.Data.DataColumn
        Private dcN17c11A As System.Data.DataColumn
        Private dcN17c12 As System.Data.DataColumn
        Private dcN17c12A As System.Data.DataColumn
        Private dcN17c13 As System.Data.DataColumn
        Private dcN17c13A As System.Data.DataColumn
        Private dcN17c14 As System.Data.DataColumn
        Private dcN17c14A As System.Data.DataColumn
        Private dcN17c15 As System.Data.DataColumn
        Private dcN17c15A As System.Data.DataColumn
        Private dcN17c16 As System.Data.DataColumn
        Private dcN17c16A As System.Data.DataColumn
        Private dcN17c17 As System.Data.DataColumn
        Private dcN17c17A As System.Data.DataColumn
        Private dcN17c18 As System.Data.DataColumn
        Private dcN17c18A As System.Data.DataColumn
        Private dcN17c19 As System.Data.DataColumn
        Private dcN17c19A As System.Data.DataColumn
        Private dcProvenienza As System.Data.DataColumn
        Private dcProCodFis As System.Data.DataColumn
        Private dcProStato As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn
        Friend Sub New()
            MyBase.New("750_122")
            InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub
        Friend Sub InitVars()
            dcFLAG = Me.Columns("FLAG")
            dcDatVar = Me.Columns("DatVar")
            dcOraVar = Me.Columns("OraVar")
            dcFlagEdit = Me.Columns("FlagEdit")
            dcChiavePadreDic = Me.Columns("ChiavePadreDic")
            dcChiavePadreCustom = Me.Columns("ChiavePadreCustom")
            dcChiaveCustom = Me.Columns("ChiaveCustom")
            dcN17c11 = Me.Columns("N17c11")
            dcN17c11A = Me.Columns("N17c11A")
            dcN17c12 = Me.Columns("N17c12")
            dcN17c12A = Me.Columns("N17c12A")
            dcN17c13 = Me.Columns("N17c13")
            dcN17c13A = Me.Columns("N17c13A")
            dcN17c14 = Me.Columns("N17c14")
            dcN17c14A = Me.Columns("N17c14A")
            dcN17c15 = Me.Columns("N17c15")
            dcN17c15A = Me.Columns("N17c15A")
            dcN17c16 = Me.Columns("N17c16")
            dcN17c16A = Me.Columns("N17c16A")
            dcN17c17 = Me.Columns("N17c17")
            dcN17c17A = Me.Columns("N17c17A")
            dcN17c18 = Me.Columns("N17c18")
            dcN17c18A = Me.Columns("N17c18A")
            dcN17c19 = Me.Columns("N17c19")
            dcN17c19A = Me.Columns("N17c19A")
            dcProvenienza = Me.Columns("Provenienza")
            dcProCodFis = Me.Columns("ProCodFis")
            dcProStato = Me.Columns("ProStato")
            dcSys_NumArc = Me.Columns("Sys_NumArc")
            dcSys_Identity = Me.Columns("Sys_Identity")
            dcSys_NumDic = Me.Columns("Sys_NumDic")
        End Sub
        Private Sub InitClass()
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            Me.Columns.Add(dcFLAG)
            dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            Me.Columns.Add(dcDatVar)
            dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            Me.Columns.Add(dcOraVar)
            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Me.Columns.Add(dcFlagEdit)
            dcChiavePadreDic = New System.Data.DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadreDic)
            dcChiavePadreCustom = New System.Data.DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadreCustom)
            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiaveCustom)
            dcN17c11 = New System.Data.DataColumn("N17c11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c11)
            dcN17c11A = New System.Data.DataColumn("N17c11A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c11A)
            dcN17c12 = New System.Data.DataColumn("N17c12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c12)
            dcN17c12A = New System.Data.DataColumn("N17c12A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c12A)
            dcN17c13 = New System.Data.DataColumn("N17c13", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c13)
            dcN17c13A = New System.Data.DataColumn("N17c13A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c13A)
            dcN17c14 = New System.Data.DataColumn("N17c14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c14)
            dcN17c14A = New System.Data.DataColumn("N17c14A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c14A)
            dcN17c15 = New System.Data.DataColumn("N17c15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c15)
            dcN17c15A = New System.Data.DataColumn("N17c15A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c15A)
            dcN17c16 = New System.Data.DataColumn("N17c16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c16)
            dcN17c16A = New System.Data.DataColumn("N17c16A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c16A)
            dcN17c17 = New System.Data.DataColumn("N17c17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c17)
            dcN17c17A = New System.Data.DataColumn("N17c17A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c17A)
            dcN17c18 = New System.Data.DataColumn("N17c18", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c18)
            dcN17c18A = New System.Data.DataColumn("N17c18A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c18A)
            dcN17c19 = New System.Data.DataColumn("N17c19", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c19)
            dcN17c19A = New System.Data.DataColumn("N17c19A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c19A)
            dcProvenienza = New System.Data.DataColumn("Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcProvenienza)
            dcProCodFis = New System.Data.DataColumn("ProCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProCodFis.MaxLength = 11
            Me.Columns.Add(dcProCodFis)
            dcProStato = New System.Data.DataColumn("ProStato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcProStato)
            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(dcSys_NumArc)
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(dcSys_Identity)
            dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(dcSys_NumDic)
            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_122", New System.Data.DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))
        End Sub
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return dcFLAG
            End Get
        End Property
        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return dcDatVar
            End Get
        End Property
        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return dcOraVar
            End Get
        End Property
        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property
        Public ReadOnly Property ChiavePadreDicColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadreDic
            End Get
        End Property
        Public ReadOnly Property ChiavePadreCustomColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadreCustom
            End Get
        End Property
        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property
        Public ReadOnly Property N17c11Column() As System.Data.DataColumn
            Get
                Return dcN17c11
            End Get
        End Property
        Public ReadOnly Property N17c11AColumn() As System.Data.DataColumn
            Get
                Return dcN17c11A
            End Get
        End Property
        Public ReadOnly Property N17c12Column() As System.Data.DataColumn
            Get
                Return dcN17c12
            End Get
        End Property
        Public ReadOnly Property N17c12AColumn() As System.Data.DataColumn
            Get
                Return dcN17c12A
            End Get
        End Property
        Public ReadOnly Property N17c13Column() As System.Data.DataColumn
            Get
                Return dcN17c13
            End Get
        End Property
        Public ReadOnly Property N17c13AColumn() As System.Data.DataColumn
            Get
                Return dcN17c13A
            End Get
        End Property
        Public ReadOnly Property N17c14Column() As System.Data.DataColumn
            Get
                Return dcN17c14
            End Get
        End Property
        Public ReadOnly Property N17c14AColumn() As System.Data.DataColumn
            Get
                Return dcN17c14A
            End Get
        End Property
        Public ReadOnly Property N17c15Column() As System.Data.DataColumn
            Get
                Return dcN17c15
            End Get
        End Property
        Public ReadOnly Property N17c15AColumn() As System.Data.DataColumn
            Get
                Return dcN17c15A
            End Get
        End Property
        Public ReadOnly Property N17c16Column() As System.Data.DataColumn
            Get
                Return dcN17c16
            End Get
        End Property
        Public ReadOnly Property N17c16AColumn() As System.Data.DataColumn
            Get
                Return dcN17c16A
            End Get
        End Property
        Public ReadOnly Property N17c17Column() As System.Data.DataColumn
            Get
                Return dcN17c17
            End Get
        End Property
        Public ReadOnly Property N17c17AColumn() As System.Data.DataColumn
            Get
                Return dcN17c17A
            End Get
        End Property
        Public ReadOnly Property N17c18Column() As System.Data.DataColumn
            Get
                Return dcN17c18
            End Get
        End Property
        Public ReadOnly Property N17c18AColumn() As System.Data.DataColumn
            Get
                Return dcN17c18A
            End Get
        End Property
        Public ReadOnly Property N17c19Column() As System.Data.DataColumn
            Get
                Return dcN17c19
            End Get
        End Property
        Public ReadOnly Property N17c19AColumn() As System.Data.DataColumn
            Get
                Return dcN17c19A
            End Get
        End Property
        Public ReadOnly Property ProvenienzaColumn() As System.Data.DataColumn
            Get
                Return dcProvenienza
            End Get
        End Property
        Public ReadOnly Property ProCodFisColumn() As System.Data.DataColumn
            Get
                Return dcProCodFis
            End Get
        End Property
        Public ReadOnly Property ProStatoColumn() As System.Data.DataColumn
            Get
                Return dcProStato
            End Get
        End Property
        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_122Row
            Get
                Return CType(Rows(index), _750_122Row)
            End Get
        End Property
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_122DataTable = CType(MyBase.Clone, _750_122DataTable)
            cln.InitVars()
            Return cln
        End Function
        Public Function New_750_122Row() As _750_122Row
            Return CType(Me.NewRow, _750_122Row)
        End Function
        Public Sub Remove_750_122Row(ByVal row As _750_122Row)
            Me.Rows.Remove(row)
        End Sub
        Public Sub Add_750_122Row(ByVal row As _750_122Row)
            Rows.Add(row)
        End Sub
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_122Row(builder)
        End Function
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_122Row)
        End Function
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_122Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_122Row)
        End Function
    End Class
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_122Row
        Inherits DataRowBase
        Private dt750_122 As _750_122DataTable
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            dt750_122 = CType(Me.Table, _750_122DataTable)
        End Sub
        Public Property FLAG() As String
            Get
                Dim dc As System.Data.DataColumn = dt750_122.FLAGColumn
                Dim Value As Object = Me(dc)
                GetFieldString(Value, dt750_122.FLAGColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, String)
            End Get
            Set(ByVal Value As String)
                Dim dc As System.Data.DataColumn = dt750_122.FLAGColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.FLAGColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property DatVar() As String
            Get
                Dim dc As System.Data.DataColumn = dt750_122.DatVarColumn
                Dim Value As Object = Me(dc)
                GetFieldString(Value, dt750_122.DatVarColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, String)
            End Get
            Set(ByVal Value As String)
                Dim dc As System.Data.DataColumn = dt750_122.DatVarColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.DatVarColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Dim dc As System.Data.DataColumn = dt750_122.OraVarColumn
                Dim Value As Object = Me(dc)
                GetFieldString(Value, dt750_122.OraVarColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, String)
            End Get
            Set(ByVal Value As String)
                Dim dc As System.Data.DataColumn = dt750_122.OraVarColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.OraVarColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Dim dc As System.Data.DataColumn = dt750_122.FlagEditColumn
                Dim Value As Object = Me(dc)
                GetFieldString(Value, dt750_122.FlagEditColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, String)
            End Get
            Set(ByVal Value As String)
                Dim dc As System.Data.DataColumn = dt750_122.FlagEditColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.FlagEditColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property ChiavePadreDic() As String
            Get
                Dim dc As System.Data.DataColumn = dt750_122.ChiavePadreDicColumn
                Dim Value As Object = Me(dc)
                GetFieldString(Value, dt750_122.ChiavePadreDicColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, String)
            End Get
            Set(ByVal Value As String)
                Dim dc As System.Data.DataColumn = dt750_122.ChiavePadreDicColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.ChiavePadreDicColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property ChiavePadreCustom() As String
            Get
                Dim dc As System.Data.DataColumn = dt750_122.ChiavePadreCustomColumn
                Dim Value As Object = Me(dc)
                GetFieldString(Value, dt750_122.ChiavePadreCustomColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, String)
            End Get
            Set(ByVal Value As String)
                Dim dc As System.Data.DataColumn = dt750_122.ChiavePadreCustomColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.ChiavePadreCustomColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Dim dc As System.Data.DataColumn = dt750_122.ChiaveCustomColumn
                Dim Value As Object = Me(dc)
                GetFieldString(Value, dt750_122.ChiaveCustomColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, String)
            End Get
            Set(ByVal Value As String)
                Dim dc As System.Data.DataColumn = dt750_122.ChiaveCustomColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.ChiaveCustomColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property N17c11() As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c11Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c11Column.ColumnName)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
            Set(ByVal Value As Long)
                Dim dc As System.Data.DataColumn = dt750_122.N17c11Column
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.N17c11Column.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public ReadOnly Property N17c11(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c11Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c11Column.ColumnName, bolNegative)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
        End Property
        Public Property N17c11A() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c11AColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.N17c11AColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                If Not ("0" & Chr(124) & "1" & Chr(124) & "2" & Chr(124) & "3" & Chr(124) & "4" & Chr(124) & "5").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c11A della tabella 750_122", Value.ToString))
                Else
                    Dim dc As System.Data.DataColumn = dt750_122.N17c11AColumn
                    Dim oldValue As Object = Me(dc)
                    SetField(oldValue, Value, dt750_122.N17c11AColumn.ColumnName)
                    Me(dc) = oldValue
                End If
            End Set
        End Property
        Public Property N17c12() As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c12Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c12Column.ColumnName)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
            Set(ByVal Value As Long)
                Dim dc As System.Data.DataColumn = dt750_122.N17c12Column
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.N17c12Column.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public ReadOnly Property N17c12(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c12Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c12Column.ColumnName, bolNegative)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
        End Property
        Public Property N17c12A() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c12AColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.N17c12AColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                If Not ("0" & Chr(124) & "1" & Chr(124) & "2" & Chr(124) & "3" & Chr(124) & "4" & Chr(124) & "5").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c12A della tabella 750_122", Value.ToString))
                Else
                    Dim dc As System.Data.DataColumn = dt750_122.N17c12AColumn
                    Dim oldValue As Object = Me(dc)
                    SetField(oldValue, Value, dt750_122.N17c12AColumn.ColumnName)
                    Me(dc) = oldValue
                End If
            End Set
        End Property
        Public Property N17c13() As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c13Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c13Column.ColumnName)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
            Set(ByVal Value As Long)
                Dim dc As System.Data.DataColumn = dt750_122.N17c13Column
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.N17c13Column.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public ReadOnly Property N17c13(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c13Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c13Column.ColumnName, bolNegative)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
        End Property
        Public Property N17c13A() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c13AColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.N17c13AColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                If Not ("0" & Chr(124) & "1" & Chr(124) & "2" & Chr(124) & "3" & Chr(124) & "4" & Chr(124) & "5").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c13A della tabella 750_122", Value.ToString))
                Else
                    Dim dc As System.Data.DataColumn = dt750_122.N17c13AColumn
                    Dim oldValue As Object = Me(dc)
                    SetField(oldValue, Value, dt750_122.N17c13AColumn.ColumnName)
                    Me(dc) = oldValue
                End If
            End Set
        End Property
        Public Property N17c14() As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c14Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c14Column.ColumnName)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
            Set(ByVal Value As Long)
                Dim dc As System.Data.DataColumn = dt750_122.N17c14Column
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.N17c14Column.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public ReadOnly Property N17c14(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c14Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c14Column.ColumnName, bolNegative)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
        End Property
        Public Property N17c14A() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c14AColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.N17c14AColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                If Not ("0" & Chr(124) & "1" & Chr(124) & "2" & Chr(124) & "3" & Chr(124) & "4" & Chr(124) & "5").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c14A della tabella 750_122", Value.ToString))
                Else
                    Dim dc As System.Data.DataColumn = dt750_122.N17c14AColumn
                    Dim oldValue As Object = Me(dc)
                    SetField(oldValue, Value, dt750_122.N17c14AColumn.ColumnName)
                    Me(dc) = oldValue
                End If
            End Set
        End Property
        Public Property N17c15() As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c15Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c15Column.ColumnName)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
            Set(ByVal Value As Long)
                Dim dc As System.Data.DataColumn = dt750_122.N17c15Column
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.N17c15Column.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public ReadOnly Property N17c15(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c15Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c15Column.ColumnName, bolNegative)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
        End Property
        Public Property N17c15A() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c15AColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.N17c15AColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                If Not ("0" & Chr(124) & "1" & Chr(124) & "2" & Chr(124) & "3" & Chr(124) & "4" & Chr(124) & "5").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c15A della tabella 750_122", Value.ToString))
                Else
                    Dim dc As System.Data.DataColumn = dt750_122.N17c15AColumn
                    Dim oldValue As Object = Me(dc)
                    SetField(oldValue, Value, dt750_122.N17c15AColumn.ColumnName)
                    Me(dc) = oldValue
                End If
            End Set
        End Property
        Public Property N17c16() As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c16Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c16Column.ColumnName)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
            Set(ByVal Value As Long)
                Dim dc As System.Data.DataColumn = dt750_122.N17c16Column
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.N17c16Column.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public ReadOnly Property N17c16(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c16Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c16Column.ColumnName, bolNegative)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
        End Property
        Public Property N17c16A() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c16AColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.N17c16AColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                If Not ("0" & Chr(124) & "1" & Chr(124) & "2" & Chr(124) & "3" & Chr(124) & "4" & Chr(124) & "5").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c16A della tabella 750_122", Value.ToString))
                Else
                    Dim dc As System.Data.DataColumn = dt750_122.N17c16AColumn
                    Dim oldValue As Object = Me(dc)
                    SetField(oldValue, Value, dt750_122.N17c16AColumn.ColumnName)
                    Me(dc) = oldValue
                End If
            End Set
        End Property
        Public Property N17c17() As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c17Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c17Column.ColumnName)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
            Set(ByVal Value As Long)
                Dim dc As System.Data.DataColumn = dt750_122.N17c17Column
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.N17c17Column.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public ReadOnly Property N17c17(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c17Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c17Column.ColumnName, bolNegative)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
        End Property
        Public Property N17c17A() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c17AColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.N17c17AColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                If Not ("0" & Chr(124) & "1" & Chr(124) & "2" & Chr(124) & "3" & Chr(124) & "4" & Chr(124) & "5").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c17A della tabella 750_122", Value.ToString))
                Else
                    Dim dc As System.Data.DataColumn = dt750_122.N17c17AColumn
                    Dim oldValue As Object = Me(dc)
                    SetField(oldValue, Value, dt750_122.N17c17AColumn.ColumnName)
                    Me(dc) = oldValue
                End If
            End Set
        End Property
        Public Property N17c18() As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c18Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c18Column.ColumnName)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
            Set(ByVal Value As Long)
                Dim dc As System.Data.DataColumn = dt750_122.N17c18Column
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.N17c18Column.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public ReadOnly Property N17c18(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c18Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c18Column.ColumnName, bolNegative)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
        End Property
        Public Property N17c18A() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c18AColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.N17c18AColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                If Not ("0" & Chr(124) & "1" & Chr(124) & "2" & Chr(124) & "3" & Chr(124) & "4" & Chr(124) & "5").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c18A della tabella 750_122", Value.ToString))
                Else
                    Dim dc As System.Data.DataColumn = dt750_122.N17c18AColumn
                    Dim oldValue As Object = Me(dc)
                    SetField(oldValue, Value, dt750_122.N17c18AColumn.ColumnName)
                    Me(dc) = oldValue
                End If
            End Set
        End Property
        Public Property N17c19() As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c19Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c19Column.ColumnName)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
            Set(ByVal Value As Long)
                Dim dc As System.Data.DataColumn = dt750_122.N17c19Column
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.N17c19Column.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public ReadOnly Property N17c19(ByVal bolNegative As Boolean) As Long
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c19Column
                Dim Value As Object = Me(dc)
                GetFieldlong(Value, dt750_122.N17c19Column.ColumnName, bolNegative)
                Me(dc) = Value
                Return CType(Value, Long)
            End Get
        End Property
        Public Property N17c19A() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.N17c19AColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.N17c19AColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                If Not ("0" & Chr(124) & "1" & Chr(124) & "2" & Chr(124) & "3" & Chr(124) & "4" & Chr(124) & "5").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c19A della tabella 750_122", Value.ToString))
                Else
                    Dim dc As System.Data.DataColumn = dt750_122.N17c19AColumn
                    Dim oldValue As Object = Me(dc)
                    SetField(oldValue, Value, dt750_122.N17c19AColumn.ColumnName)
                    Me(dc) = oldValue
                End If
            End Set
        End Property
        Public Property Provenienza() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.ProvenienzaColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.ProvenienzaColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                If Not ("0" & Chr(124) & "1").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_122", Value.ToString))
                Else
                    Dim dc As System.Data.DataColumn = dt750_122.ProvenienzaColumn
                    Dim oldValue As Object = Me(dc)
                    SetField(oldValue, Value, dt750_122.ProvenienzaColumn.ColumnName)
                    Me(dc) = oldValue
                End If
            End Set
        End Property
        Public Property ProCodFis() As String
            Get
                Dim dc As System.Data.DataColumn = dt750_122.ProCodFisColumn
                Dim Value As Object = Me(dc)
                GetFieldString(Value, dt750_122.ProCodFisColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, String)
            End Get
            Set(ByVal Value As String)
                Dim dc As System.Data.DataColumn = dt750_122.ProCodFisColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.ProCodFisColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property ProStato() As Short
            Get
                Dim dc As System.Data.DataColumn = dt750_122.ProStatoColumn
                Dim Value As Object = Me(dc)
                GetFieldShort(Value, dt750_122.ProStatoColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Short)
            End Get
            Set(ByVal Value As Short)
                Dim dc As System.Data.DataColumn = dt750_122.ProStatoColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.ProStatoColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property Sys_NumArc() As String
            Get
                Dim dc As System.Data.DataColumn = dt750_122.Sys_NumArcColumn
                Dim Value As Object = Me(dc)
                GetFieldString(Value, dt750_122.Sys_NumArcColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, String)
            End Get
            Set(ByVal Value As String)
                Dim dc As System.Data.DataColumn = dt750_122.Sys_NumArcColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.Sys_NumArcColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property Sys_Identity() As Integer
            Get
                Dim dc As System.Data.DataColumn = dt750_122.Sys_IdentityColumn
                Dim Value As Object = Me(dc)
                GetFieldInt(Value, dt750_122.Sys_IdentityColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Integer)
            End Get
            Set(ByVal Value As Integer)
                Dim dc As System.Data.DataColumn = dt750_122.Sys_IdentityColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.Sys_IdentityColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
        Public Property Sys_NumDic() As Integer
            Get
                Dim dc As System.Data.DataColumn = dt750_122.Sys_NumDicColumn
                Dim Value As Object = Me(dc)
                GetFieldInt(Value, dt750_122.Sys_NumDicColumn.ColumnName)
                Me(dc) = Value
                Return CType(Value, Integer)
            End Get
            Set(ByVal Value As Integer)
                Dim dc As System.Data.DataColumn = dt750_122.Sys_NumDicColumn
                Dim oldValue As Object = Me(dc)
                SetField(oldValue, Value, dt750_122.Sys_NumDicColumn.ColumnName)
                Me(dc) = oldValue
            End Set
        End Property
    End Class
End Class
