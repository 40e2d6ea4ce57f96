Option Explicit On
Option Infer Off
Imports System
Imports System.Collections
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports Bridator.Framework.Base.Serv_DefBase

<DebuggerStepThrough(), _
    Serializable()> _
Public Class ds750_029
  Inherits DataSetBase

  Public Sub New()

    MyBase.New()  'Aggiunto da VB.NET

    InitClass()


  End Sub
  Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
    MyBase.New() 'Aggiunto da Vb.Net

    Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
    If Not strSchema Is Nothing Then
      Dim ds As New DataSet()
      ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

      If Not (ds.Tables("750_029") Is Nothing) Then
        Me.Tables.Add(New _750_029DataTable(ds.Tables("750_029")))
      End If
      Me.DataSetName = ds.DataSetName
      Me.EnforceConstraints = ds.EnforceConstraints
      Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
      InitVars()
    Else
      InitClass()
    End If
    GetSerializationData(info, context)
  End Sub
  <DebuggerStepThrough()> _
  Friend Sub InitVars()
    Me.dt750_029 = CType(Me.Tables("750_029"), _750_029DataTable)

    If Not (Me.dt750_029 Is Nothing) Then
      Me.dt750_029.InitVars()
    End If
  End Sub

  Private Sub InitClass()

    DataSetName = "ds750_029"
    EnforceConstraints = True

    Me.dt750_029 = New _750_029DataTable()
    Me.Tables.Add(dt750_029)

  End Sub
  <DebuggerStepThrough()> _
  Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
  End Function
  <DebuggerStepThrough()> _
  Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
  End Function
  <DebuggerStepThrough()> _
  Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

    Dim currTable As DataTable
    For Each currTable In Tables
      If currTable.GetType.Equals(objtype) Then
        Return CType(currTable, DataTableBase)
      End If
    Next


    Return Nothing
  End Function


  Public ReadOnly Property [_750_029]() As _750_029DataTable
    Get
      Return Me.dt750_029
    End Get
  End Property

  Public Overrides Function Clone() As DataSet
    Dim dscopy As ds750_029 = CType(MyBase.Clone(), ds750_029)
    dscopy.InitVars()
    Return dscopy
  End Function
  <DebuggerStepThrough()> _
  Public Class _750_029DataTable
    Inherits DataTableBase
    Implements IEnumerable

    Private dcFLAG As DataColumn
    Private dcDatVar As DataColumn
    Private dcOraVar As DataColumn
    Private dcFlagEdit As DataColumn
    Private dcChiavePadreDic As DataColumn
    Private dcChiavePadreCustom As DataColumn
    Private dcChiaveCustom As DataColumn
    Private dcCodFis As DataColumn
    Private dcFisEst As DataColumn
    Private dcDenom1 As DataColumn
    Private dcCodRapp As DataColumn
    Private dcDesRapp As DataColumn
    Private dcSys_NumArc As DataColumn
    Private dcSys_Identity As DataColumn
    Private dcSys_NumDic As DataColumn

    Friend Sub New()
      MyBase.New("750_029")
      Me.InitClass()
      'proprietà
      Me.NomeDatabase = "TELROTRO-2024"
      Me.YearForDbUnico = "2024"
      Me.Schema = ""
      Me.OrdineAggiornamento = 0
      Me.ProgramNs = "obbedor"
    End Sub
    Friend Sub New(ByVal table As DataTable)
      MyBase.New(table.TableName)

      'proprietà
      Me.NomeDatabase = "TELROTRO-2024"
      Me.YearForDbUnico = "2024"
      Me.Schema = ""
      Me.OrdineAggiornamento = 0
      Me.ProgramNs = "obbedor"
    End Sub
    <DebuggerStepThrough()> _
    Friend Sub InitVars()

      Me.dcFLAG = Me.Columns("FLAG")
      Me.dcDatVar = Me.Columns("DatVar")
      Me.dcOraVar = Me.Columns("OraVar")
      Me.dcFlagEdit = Me.Columns("FlagEdit")
      Me.dcChiavePadreDic = Me.Columns("ChiavePadreDic")
      Me.dcChiavePadreCustom = Me.Columns("ChiavePadreCustom")
      Me.dcChiaveCustom = Me.Columns("ChiaveCustom")
      Me.dcCodFis = Me.Columns("CodFis")
      Me.dcFisEst = Me.Columns("FisEst")
      Me.dcDenom1 = Me.Columns("Denom1")
      Me.dcCodRapp = Me.Columns("CodRapp")
      Me.dcDesRapp = Me.Columns("DesRapp")
      Me.dcSys_NumArc = Me.Columns("Sys_NumArc")
      Me.dcSys_Identity = Me.Columns("Sys_Identity")
      Me.dcSys_NumDic = Me.Columns("Sys_NumDic")
    End Sub

    Private Sub InitClass()

      Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcFLAG.MaxLength = 1
      Me.Columns.Add(dcFLAG)
      Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcDatVar.MaxLength = 6
      Me.Columns.Add(dcDatVar)
      Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcOraVar.MaxLength = 4
      Me.Columns.Add(dcOraVar)
      Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcFlagEdit.MaxLength = 1
      Me.Columns.Add(dcFlagEdit)
      Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcChiavePadreDic.MaxLength = 4
      Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)

      Me.Columns.Add(dcChiavePadreDic)
      Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcChiavePadreCustom.MaxLength = 3
      Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)

      Me.Columns.Add(dcChiavePadreCustom)
      Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcChiaveCustom.MaxLength = 3
      Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)

      Me.Columns.Add(dcChiaveCustom)
      Me.dcCodFis = New DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcCodFis.MaxLength = 16
      Me.Columns.Add(dcCodFis)
      Me.dcFisEst = New DataColumn("FisEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcFisEst.MaxLength = 20
      Me.Columns.Add(dcFisEst)
      Me.dcDenom1 = New DataColumn("Denom1", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcDenom1.MaxLength = 60
      Me.Columns.Add(dcDenom1)
      Me.dcCodRapp = New DataColumn("CodRapp", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcCodRapp.MaxLength = 2
      Me.Columns.Add(dcCodRapp)
      Me.dcDesRapp = New DataColumn("DesRapp", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcDesRapp.MaxLength = 60
      Me.Columns.Add(dcDesRapp)
      Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
      Me.dcSys_NumArc.MaxLength = 3
      Me.Columns.Add(dcSys_NumArc)
      Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      Me.dcSys_Identity.AllowDBNull = False
      Me.dcSys_Identity.AutoIncrement = True
      Me.dcSys_Identity.AutoIncrementSeed = 1
      Me.dcSys_Identity.AutoIncrementStep = 1
      Me.Columns.Add(dcSys_Identity)
      Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      Me.dcSys_NumDic.AllowDBNull = False

      Me.Columns.Add(dcSys_NumDic)

      Me.Constraints.Add(New UniqueConstraint("Uqc750_029", New DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, True))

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

    Public ReadOnly Property CodFisColumn() As DataColumn
      Get
        Return Me.dcCodFis
      End Get
    End Property

    Public ReadOnly Property FisEstColumn() As DataColumn
      Get
        Return Me.dcFisEst
      End Get
    End Property

    Public ReadOnly Property Denom1Column() As DataColumn
      Get
        Return Me.dcDenom1
      End Get
    End Property

    Public ReadOnly Property CodRappColumn() As DataColumn
      Get
        Return Me.dcCodRapp
      End Get
    End Property

    Public ReadOnly Property DesRappColumn() As DataColumn
      Get
        Return Me.dcDesRapp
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

    Public Default ReadOnly Property Item(ByVal index As Integer) As _750_029Row
      Get
        Return CType(Me.Rows(index), _750_029Row)
      End Get
    End Property

    Public Overloads Overrides Function Clone() As DataTable
      Dim dtCopy As _750_029DataTable = CType(MyBase.Clone(), _750_029DataTable)
      dtCopy.InitVars()
      Return dtCopy
    End Function

    Public Function New_750_029Row() As _750_029Row
      Return CType(Me.NewRow(), _750_029Row)
    End Function

    Public Sub Remove_750_029Row(ByVal row As _750_029Row)
      Me.Rows.Remove(row)
    End Sub

    Public Sub Add_750_029Row(ByVal row As _750_029Row)
      Me.Rows.Add(row)
    End Sub

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
      Return Me.Rows.GetEnumerator()
    End Function
    <DebuggerStepThrough()> _
    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
      Return New _750_029Row(builder)
    End Function
    <DebuggerStepThrough()> _
    Protected Overrides Function GetRowType() As Type
      Return GetType(_750_029Row)
    End Function


    Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_029Row

      Return CType(Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_029Row)

    End Function


  End Class
  <DebuggerStepThrough()> _
  Public Class _750_029Row
    Inherits DataRowBase
    Friend Sub New(ByVal rb As DataRowBuilder)
      MyBase.New(rb)
      Me.dt750_029 = CType(Me.Table, _750_029DataTable)
    End Sub

    Public Property FLAG() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.FLAGColumn), Me.dt750_029.FLAGColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.FLAGColumn), Value, Me.dt750_029.FLAGColumn.ColumnName)
      End Set
    End Property

    Public Property DatVar() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.DatVarColumn), Me.dt750_029.DatVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.DatVarColumn), Value, Me.dt750_029.DatVarColumn.ColumnName)
      End Set
    End Property

    Public Property OraVar() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.OraVarColumn), Me.dt750_029.OraVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.OraVarColumn), Value, Me.dt750_029.OraVarColumn.ColumnName)
      End Set
    End Property

    Public Property FlagEdit() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.FlagEditColumn), Me.dt750_029.FlagEditColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.FlagEditColumn), Value, Me.dt750_029.FlagEditColumn.ColumnName)
      End Set
    End Property

    Public Property ChiavePadreDic() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.ChiavePadreDicColumn), Me.dt750_029.ChiavePadreDicColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.ChiavePadreDicColumn), Value, Me.dt750_029.ChiavePadreDicColumn.ColumnName)
      End Set
    End Property

    Public Property ChiavePadreCustom() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.ChiavePadreCustomColumn), Me.dt750_029.ChiavePadreCustomColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.ChiavePadreCustomColumn), Value, Me.dt750_029.ChiavePadreCustomColumn.ColumnName)
      End Set
    End Property

    Public Property ChiaveCustom() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.ChiaveCustomColumn), Me.dt750_029.ChiaveCustomColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.ChiaveCustomColumn), Value, Me.dt750_029.ChiaveCustomColumn.ColumnName)
      End Set
    End Property

    Public Property CodFis() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.CodFisColumn), Me.dt750_029.CodFisColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.CodFisColumn), Value, Me.dt750_029.CodFisColumn.ColumnName)
      End Set
    End Property

    Public Property FisEst() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.FisEstColumn), Me.dt750_029.FisEstColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.FisEstColumn), Value, Me.dt750_029.FisEstColumn.ColumnName)
      End Set
    End Property

    Public Property Denom1() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.Denom1Column), Me.dt750_029.Denom1Column.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.Denom1Column), Value, Me.dt750_029.Denom1Column.ColumnName)
      End Set
    End Property

    Public Property CodRapp() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.CodRappColumn), Me.dt750_029.CodRappColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.CodRappColumn), Value, Me.dt750_029.CodRappColumn.ColumnName)
      End Set
    End Property

    Public Property DesRapp() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.DesRappColumn), Me.dt750_029.DesRappColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.DesRappColumn), Value, Me.dt750_029.DesRappColumn.ColumnName)
      End Set
    End Property

    Public Property Sys_NumArc() As String
      Get
        Return GetFieldString(Me(Me.dt750_029.Sys_NumArcColumn), Me.dt750_029.Sys_NumArcColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        SetField(Me(Me.dt750_029.Sys_NumArcColumn), Value, Me.dt750_029.Sys_NumArcColumn.ColumnName)
      End Set
    End Property

    Public Property Sys_Identity() As Integer
      Get
        Return GetFieldInt(Me(Me.dt750_029.Sys_IdentityColumn), Me.dt750_029.Sys_IdentityColumn.ColumnName)
      End Get
      Set(ByVal Value As Integer)
        SetField(Me(Me.dt750_029.Sys_IdentityColumn), Value, Me.dt750_029.Sys_IdentityColumn.ColumnName)
      End Set
    End Property

    Public Property Sys_NumDic() As Integer
      Get
        Return GetFieldInt(Me(Me.dt750_029.Sys_NumDicColumn), Me.dt750_029.Sys_NumDicColumn.ColumnName)
      End Get
      Set(ByVal Value As Integer)
        SetField(Me(Me.dt750_029.Sys_NumDicColumn), Value, Me.dt750_029.Sys_NumDicColumn.ColumnName)
      End Set
    End Property

    Private dt750_029 As _750_029DataTable


  End Class
  Private dt750_029 As _750_029DataTable

End Class
