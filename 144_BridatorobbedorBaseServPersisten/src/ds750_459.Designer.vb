Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_459
  Inherits DataSetBase

  Private dt750_459 As _750_459DataTable

#Region " Costruttore "
  Public Sub New()
    MyBase.New
    InitClass

  End Sub
#End Region

#Region " New per serializzazione - NON TOCCARE "

  Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
    MyBase.New
    Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
    If Not strSchema Is Nothing Then
      Dim ds As New DataSet
      ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
      If Not (ds.Tables("750_459") Is Nothing) Then
        Me.Tables.Add(New _750_459DataTable(ds.Tables("750_459")))
      End If

      Me.DataSetName = ds.DataSetName
      Me.EnforceConstraints = ds.EnforceConstraints
      Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
      Me.InitVars()
    Else
      Call InitClass()
    End If
    Me.GetSerializationData(info, context)
  End Sub

  Friend Sub InitVars()
    Me.dt750_459 = CType(Me.Tables("750_459"), _750_459DataTable)

    If Not Me.dt750_459 Is Nothing Then Me.dt750_459.InitVars()

  End Sub

  Private Sub InitClass()
    Me.DataSetName = "ds750_459"
    Me.EnforceConstraints = True

    dt750_459 = New _750_459DataTable()
    Tables.Add(dt750_459)

  End Sub

  Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
  End Function

  Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
  End Function


#End Region

#Region " Ottiene la tabella dello stesso tipo "
  Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
    For Each dt As DataTable In Me.Tables
      If System.Object.Equals(dt.GetType, objtype) Then
        Return CType(dt, DataTableBase)
      End If
    Next
    Return Nothing
  End Function

#End Region

#Region " Classi DataTable "

  Public ReadOnly Property _750_459() As _750_459DataTable
    Get
      Return dt750_459
    End Get
  End Property

  <System.Diagnostics.DebuggerStepThrough()> _
  Public Class _750_459DataTable
    Inherits DataTableBase
    Implements System.Collections.IEnumerable

    Private dcFLAG As DataColumn
    Private dcChiavePadre As DataColumn
    Private dcChiaveCustom As DataColumn
    Private dcChiaveMov As DataColumn
    Private dcCodAliCampione As DataColumn
    Private dcProdEuroCampione As DataColumn
    Private dcProdFranchiCampione As DataColumn
    Private dcSys_Identity As DataColumn
    Private dcSys_ProcessId As DataColumn
    Private dcSys_UserNumber As DataColumn

    Friend Sub New()
      MyBase.New("750_459")
      Call InitClass()
      Me.NomeDatabase = "TELROTRO-2024"
      Me.YearForDbUnico = "2024"
      Me.Schema = ""
      Me.OrdineAggiornamento = 0
      Me.ProgramNs = "obbedor"
    End Sub
    Friend Sub New(ByVal table As DataTable)
      MyBase.New(table.TableName)

      Me.NomeDatabase = "TELROTRO-2024"
      Me.YearForDbUnico = "2024"
      Me.Schema = ""
      Me.OrdineAggiornamento = 0
      Me.ProgramNs = "obbedor"

    End Sub

    Friend Sub InitVars()
      dcFLAG = MyBase.Columns("FLAG")
      dcChiavePadre = MyBase.Columns("ChiavePadre")
      dcChiaveCustom = MyBase.Columns("ChiaveCustom")
      dcChiaveMov = MyBase.Columns("ChiaveMov")
      dcCodAliCampione = MyBase.Columns("CodAliCampione")
      dcProdEuroCampione = MyBase.Columns("ProdEuroCampione")
      dcProdFranchiCampione = MyBase.Columns("ProdFranchiCampione")
      dcSys_Identity = MyBase.Columns("Sys_Identity")
      dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
      dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
    End Sub

    Private Sub InitClass()
      dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcFLAG.MaxLength = 1
      MyBase.Columns.Add(dcFLAG)
      dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiavePadre.MaxLength = 4
      dcChiavePadre.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcChiavePadre)
      dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiaveCustom.MaxLength = 3
      dcChiaveCustom.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcChiaveCustom)
      dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiaveMov.MaxLength = 4
      dcChiaveMov.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcChiaveMov)
      dcCodAliCampione = New DataColumn("CodAliCampione", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcCodAliCampione.MaxLength = 6
      MyBase.Columns.Add(dcCodAliCampione)
      dcProdEuroCampione = New DataColumn("ProdEuroCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcProdEuroCampione)
      dcProdFranchiCampione = New DataColumn("ProdFranchiCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcProdFranchiCampione)
      dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      dcSys_Identity.AllowDBNull = False
      dcSys_Identity.AutoIncrement = True
      dcSys_Identity.AutoIncrementSeed = 1
      dcSys_Identity.AutoIncrementStep = 1
      MyBase.Columns.Add(dcSys_Identity)
      dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcSys_ProcessId)
      dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcSys_UserNumber)
      Me.Constraints.Add(New UniqueConstraint("Uqc750_459", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcChiaveMov, dcSys_ProcessId, dcSys_UserNumber}, True))

    End Sub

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
    Public ReadOnly Property CodAliCampioneColumn() As DataColumn
      Get
        Return dcCodAliCampione
      End Get
    End Property
    Public ReadOnly Property ProdEuroCampioneColumn() As DataColumn
      Get
        Return dcProdEuroCampione
      End Get
    End Property
    Public ReadOnly Property ProdFranchiCampioneColumn() As DataColumn
      Get
        Return dcProdFranchiCampione
      End Get
    End Property
    Public ReadOnly Property Sys_IdentityColumn() As DataColumn
      Get
        Return dcSys_Identity
      End Get
    End Property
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

    Public ReadOnly Property Count() As Integer
      Get
        Return Me.Rows.Count
      End Get
    End Property
    Default Public ReadOnly Property Item(ByVal index As Integer) As _750_459Row
      Get
        Return CType(Me.Rows(index), _750_459Row)
      End Get
    End Property
    Public Overrides Function Clone() As DataTable
      Dim ta As _750_459DataTable
      ta = CType(MyBase.Clone, _750_459DataTable)
      ta.InitVars()
      Return ta
    End Function
    Public Function New_750_459Row() As _750_459Row
      Return CType(MyBase.NewRow, _750_459Row)
    End Function
    Public Sub Remove_750_459Row(ByVal row As _750_459Row)
      MyBase.Rows.Remove(row)
    End Sub
    Public Sub Add_750_459Row(ByVal row As _750_459Row)
      Me.Rows.Add(row)
    End Sub
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
      Return Me.Rows.GetEnumerator
    End Function
    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
      Return New _750_459Row(builder)
    End Function
    Protected Overrides Function GetRowType() As System.Type
      Return GetType(_750_459Row)
    End Function
    Public Function FindByKey(ChiavePadre As String, ChiaveCustom As String, ChiaveMov As String, Sys_ProcessId As Integer, Sys_UserNumber As Integer) As _750_459Row
      Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}), _750_459Row)
    End Function
  End Class

  <System.Diagnostics.DebuggerStepThrough()> _
  Public Class _750_459Row
    Inherits DataRowBase
    Private dt750_459 As _750_459DataTable

    Friend Sub New(ByVal rb As DataRowBuilder)
      MyBase.New(rb)
      Me.dt750_459 = CType(Me.Table, _750_459DataTable)
    End Sub

    Public Property FLAG() As String
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.FLAGColumn
        o = Me(c)
        Dim xFLAG As String = Me.GetFieldString(o, dt750_459.FLAGColumn.ColumnName)
        Me(c) = o
        Return xFLAG
      End Get
      Set(ByVal value As String)
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.FLAGColumn
        o = Me(c)
        Me.SetField(o, value, dt750_459.FLAGColumn.ColumnName)
        Me(c) = o
      End Set
    End Property
    Public Property ChiavePadre() As String
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ChiavePadreColumn
        o = Me(c)
        Dim xChiavePadre As String = Me.GetFieldString(o, dt750_459.ChiavePadreColumn.ColumnName)
        Me(c) = o
        Return xChiavePadre
      End Get
      Set(ByVal value As String)
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ChiavePadreColumn
        o = Me(c)
        Me.SetField(o, value, dt750_459.ChiavePadreColumn.ColumnName)
        Me(c) = o
      End Set
    End Property
    Public Property ChiaveCustom() As String
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ChiaveCustomColumn
        o = Me(c)
        Dim xChiaveCustom As String = Me.GetFieldString(o, dt750_459.ChiaveCustomColumn.ColumnName)
        Me(c) = o
        Return xChiaveCustom
      End Get
      Set(ByVal value As String)
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ChiaveCustomColumn
        o = Me(c)
        Me.SetField(o, value, dt750_459.ChiaveCustomColumn.ColumnName)
        Me(c) = o
      End Set
    End Property
    Public Property ChiaveMov() As String
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ChiaveMovColumn
        o = Me(c)
        Dim xChiaveMov As String = Me.GetFieldString(o, dt750_459.ChiaveMovColumn.ColumnName)
        Me(c) = o
        Return xChiaveMov
      End Get
      Set(ByVal value As String)
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ChiaveMovColumn
        o = Me(c)
        Me.SetField(o, value, dt750_459.ChiaveMovColumn.ColumnName)
        Me(c) = o
      End Set
    End Property
    Public Property CodAliCampione() As String
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.CodAliCampioneColumn
        o = Me(c)
        Dim xCodAliCampione As String = Me.GetFieldString(o, dt750_459.CodAliCampioneColumn.ColumnName)
        Me(c) = o
        Return xCodAliCampione
      End Get
      Set(ByVal value As String)
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.CodAliCampioneColumn
        o = Me(c)
        Me.SetField(o, value, dt750_459.CodAliCampioneColumn.ColumnName)
        Me(c) = o
      End Set
    End Property
    Public Property ProdEuroCampione() As Long
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ProdEuroCampioneColumn
        o = Me(c)
        Dim xProdEuroCampione As Long = Me.GetFieldlong(o, dt750_459.ProdEuroCampioneColumn.ColumnName)
        Me(c) = o
        Return xProdEuroCampione
      End Get
      Set(ByVal value As Long)
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ProdEuroCampioneColumn
        o = Me(c)
        Me.SetField(o, value, dt750_459.ProdEuroCampioneColumn.ColumnName)
        Me(c) = o
      End Set
    End Property
    Public ReadOnly Property ProdEuroCampione(ByVal bolNegative As Boolean) As Long
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ProdEuroCampioneColumn
        o = Me(c)
        Dim xProdEuroCampione As Long = Me.GetFieldlong(o, dt750_459.ProdEuroCampioneColumn.ColumnName, bolNegative)
        Me(c) = o
        Return xProdEuroCampione
      End Get
    End Property
    Public Property ProdFranchiCampione() As Long
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ProdFranchiCampioneColumn
        o = Me(c)
        Dim xProdFranchiCampione As Long = Me.GetFieldlong(o, dt750_459.ProdFranchiCampioneColumn.ColumnName)
        Me(c) = o
        Return xProdFranchiCampione
      End Get
      Set(ByVal value As Long)
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ProdFranchiCampioneColumn
        o = Me(c)
        Me.SetField(o, value, dt750_459.ProdFranchiCampioneColumn.ColumnName)
        Me(c) = o
      End Set
    End Property
    Public ReadOnly Property ProdFranchiCampione(ByVal bolNegative As Boolean) As Long
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.ProdFranchiCampioneColumn
        o = Me(c)
        Dim xProdFranchiCampione As Long = Me.GetFieldlong(o, dt750_459.ProdFranchiCampioneColumn.ColumnName, bolNegative)
        Me(c) = o
        Return xProdFranchiCampione
      End Get
    End Property
    Public Property Sys_Identity() As Integer
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.Sys_IdentityColumn
        o = Me(c)
        Dim xSys_Identity As Integer = Me.GetFieldInt(o, dt750_459.Sys_IdentityColumn.ColumnName)
        Me(c) = o
        Return xSys_Identity
      End Get
      Set(ByVal value As Integer)
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.Sys_IdentityColumn
        o = Me(c)
        Me.SetField(o, value, dt750_459.Sys_IdentityColumn.ColumnName)
        Me(c) = o
      End Set
    End Property
    Public Property Sys_ProcessId() As Integer
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.Sys_ProcessIdColumn
        o = Me(c)
        Dim xSys_ProcessId As Integer = Me.GetFieldInt(o, dt750_459.Sys_ProcessIdColumn.ColumnName)
        Me(c) = o
        Return xSys_ProcessId
      End Get
      Set(ByVal value As Integer)
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.Sys_ProcessIdColumn
        o = Me(c)
        Me.SetField(o, value, dt750_459.Sys_ProcessIdColumn.ColumnName)
        Me(c) = o
      End Set
    End Property
    Public Property Sys_UserNumber() As Integer
      Get
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.Sys_UserNumberColumn
        o = Me(c)
        Dim xSys_UserNumber As Integer = Me.GetFieldInt(o, dt750_459.Sys_UserNumberColumn.ColumnName)
        Me(c) = o
        Return xSys_UserNumber
      End Get
      Set(ByVal value As Integer)
        Dim c As DataColumn
        Dim o As Object
        c = dt750_459.Sys_UserNumberColumn
        o = Me(c)
        Me.SetField(o, value, dt750_459.Sys_UserNumberColumn.ColumnName)
        Me(c) = o
      End Set
    End Property

  End Class

#End Region

#Region " Clone del DataSet "

  Public Overrides Function Clone() As System.Data.DataSet
    Dim cln As ds750_459 = CType(MyBase.Clone, ds750_459)
    cln.InitVars()
    Return cln
  End Function

#End Region


End Class
