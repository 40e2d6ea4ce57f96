Imports System.Xml
Imports System.Data.SqlTypes
Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports Bridator.Framework.Base.Serv_DefBase


'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Serializable(), _
DebuggerStepThrough()> _
Public Class ds750_164
    Inherits DataSetBase

    Private dt750_164 As _750_164DataTable

    Public Sub New()
        MyBase.New()
        Me.InitClass()
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, _
                        ByVal context As StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)

        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_164")) Is Nothing) Then
                Me.Tables.Add(New _750_164DataTable(ds.Tables("750_164")))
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
        Me.dt750_164 = CType(Me.Tables("750_164"), _750_164DataTable)
        If Not dt750_164 Is Nothing Then
            Me.dt750_164.InitVars()
        End If

    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_164"
        Me.EnforceConstraints = True
        Me.dt750_164 = New _750_164DataTable()
        Me.Tables.Add(Me.dt750_164)

    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim dr As DataTable
        For Each dr In Me.Tables
            If Equals(dr.GetType(), objtype) Then
                Return CType(dr, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_164() As _750_164DataTable
        Get
            Return Me.dt750_164
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_164 = CType(MyBase.Clone, ds750_164)
        cln.InitVars()
        Return cln
    End Function


    <DebuggerStepThrough()> _
    Public Class _750_164DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcM7c1 As DataColumn
        Private dcM7c2 As DataColumn
        Private dcM8 As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn


        Friend Sub New()
            MyBase.New("750_164")
            Me.InitClass()
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcM7c1 = MyBase.Columns("M7c1")
            Me.dcM7c2 = MyBase.Columns("M7c2")
            Me.dcM8 = MyBase.Columns("M8")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")


        End Sub

        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcM7c1 = New DataColumn("M7c1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcM7c1.MaxLength = 4
            MyBase.Columns.Add(Me.dcM7c1)
            Me.dcM7c2 = New DataColumn("M7c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcM7c2)
            Me.dcM8 = New DataColumn("M8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcM8)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            'Constraint
            Dim uq750_164 As UniqueConstraint
            uq750_164 = New UniqueConstraint("Uqc750_164", New DataColumn() {dcChiavePadreDic, _
                                                              dcChiavePadreCustom, _
                                                              dcChiaveCustom, _
                                                              dcSys_NumArc, _
                                                              dcSys_Identity}, True)
            MyBase.Constraints.Add(uq750_164)

        End Sub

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

        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property M7c1Column() As DataColumn
            Get
                Return Me.dcM7c1
            End Get
        End Property

        Public ReadOnly Property M7c2Column() As DataColumn
            Get
                Return Me.dcM7c2
            End Get
        End Property

        Public ReadOnly Property M8Column() As DataColumn
            Get
                Return Me.dcM8
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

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

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_164Row
            Get
                Return CType(Me.Rows(index), _750_164Row)
            End Get
        End Property

        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_164DataTable = CType(MyBase.Clone, _750_164DataTable)
            cln.InitVars()
            Return cln
        End Function

        Public Function New_750_164Row() As _750_164Row
            Return CType(Me.NewRow, _750_164Row)
        End Function

        Public Sub Remove_750_164Row(ByVal row As _750_164Row)
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_164Row(ByVal row As _750_164Row)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_164Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_164Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadreDic As String, _
                                ByVal ChiavePadreCustom As String, _
                                ByVal ChiaveCustom As String, _
                                ByVal Sys_NumArc As String, _
                                ByVal Sys_Identity As Integer) As _750_164Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_164Row)
        End Function


    End Class


    <DebuggerStepThrough()> _
    Public Class _750_164Row
        Inherits DataRowBase

        Private dt750_164 As _750_164DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_164 = CType(Me.Table, _750_164DataTable)

        End Sub


        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me.dt750_164.FLAGColumn)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me.dt750_164.FLAGColumn, Value)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me.dt750_164.DatVarColumn)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me.dt750_164.DatVarColumn, Value)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me.dt750_164.OraVarColumn)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me.dt750_164.OraVarColumn, Value)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me.dt750_164.FlagEditColumn)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me.dt750_164.FlagEditColumn, Value)
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Return MyBase.GetFieldString(Me.dt750_164.ChiavePadreDicColumn)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me.dt750_164.ChiavePadreDicColumn, Value)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Return MyBase.GetFieldString(Me.dt750_164.ChiavePadreCustomColumn)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me.dt750_164.ChiavePadreCustomColumn, Value)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me.dt750_164.ChiaveCustomColumn)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me.dt750_164.ChiaveCustomColumn, Value)
            End Set
        End Property

        Public Property M7c1() As String
            Get
                Return MyBase.GetFieldString(Me.dt750_164.M7c1Column)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me.dt750_164.M7c1Column, Value)
            End Set
        End Property

        Public Property M7c2() As Int64
            Get
                Return MyBase.GetFieldlong(Me.dt750_164.M7c2Column, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me.dt750_164.M7c2Column, Value)
            End Set
        End Property
        Public ReadOnly Property M7c2(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me.dt750_164.M7c2Column, bolNegative)
            End Get
        End Property

        Public Property M8() As Int64
            Get
                Return MyBase.GetFieldlong(Me.dt750_164.M8Column, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me.dt750_164.M8Column, Value)
            End Set
        End Property
        Public ReadOnly Property M8(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me.dt750_164.M8Column, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(Me.dt750_164.Sys_NumArcColumn)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me.dt750_164.Sys_NumArcColumn, Value)
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me.dt750_164.Sys_IdentityColumn)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(Me.dt750_164.Sys_IdentityColumn, Value)
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me.dt750_164.Sys_NumDicColumn)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(Me.dt750_164.Sys_NumDicColumn, Value)
            End Set
        End Property


    End Class


End Class
