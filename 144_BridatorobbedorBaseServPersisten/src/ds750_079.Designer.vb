Option Strict Off
Option Explicit On

Imports System
Imports System.Collections
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml

Imports Bridator.Framework.Base.Serv_DefBase

<Serializable(), _
 DebuggerStepThrough() _
> Public Class ds750_079
  Inherits DataSetBase

  Private dt750_079 As _750_079DataTable

  Public Sub New()
    MyBase.New()

    InitClass()
  End Sub

  Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
    MyBase.New()

    Dim strSchema As String = info.GetValue("XmlSchema", GetType(String))
    If Not (strSchema Is Nothing) Then
      Dim ds As DataSet = New DataSet
      ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
      If ds.Tables("750_079") IsNot Nothing Then
        Me.Tables.Add(New _750_079DataTable(ds.Tables("750_079")))
      End If
      Me.DataSetName = ds.DataSetName
      Me.EnforceConstraints = ds.EnforceConstraints
      Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
      InitVars()
    Else
      InitClass()
    End If

    Me.GetSerializationData(info, context)
  End Sub

  Friend Sub InitVars()
    Me.dt750_079 = CType(Me.Tables("750_079"), _750_079DataTable)

    If Not (Me.dt750_079 Is Nothing) Then
      Me.dt750_079.InitVars()
    End If
  End Sub

  Private Sub InitClass()
    Me.DataSetName = "ds750_079"
    Me.EnforceConstraints = True

    Me.dt750_079 = New _750_079DataTable
    Me.Tables.Add(Me.dt750_079)
  End Sub

  Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
  End Function

  Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
  End Function

  Public Overloads Function GetTabellaByType( objtype As Type) As DataTableBase
    Dim tbl As DataTable
    For Each tbl In Me.Tables
      If tbl.GetType Is objtype Then
        Return CType(tbl,DataTableBase)
      End If
    Next
    Return Nothing
  End Function

  Public ReadOnly Property _750_079 As _750_079DataTable
    Get
      Return Me.dt750_079
    End Get
  End Property

  Public Overrides Function Clone() As DataSet
    Dim cln As ds750_079 = CType(MyBase.Clone, ds750_079)
    cln.InitVars()
    Return cln
  End Function

  <DebuggerStepThrough()> Public Class _750_079DataTable
    Inherits DataTableBase
    Implements IEnumerable

    Private dcFLAG As DataColumn
    Private dcDatVar As DataColumn
    Private dcOraVar As DataColumn
    Private dcFlagEdit As DataColumn
    Private dcChiavePadreDic As DataColumn
    Private dcChiavePadreCustom As DataColumn
    Private dcChiaveCustom As DataColumn
    Private dcCalc_M As DataColumn
    Private dcValRiv As DataColumn
    Private dcImpSos As DataColumn
    Private dcImpVer As DataColumn
    Private dcImpDaVer As DataColumn
    Private dcRate As DataColumn
    Private dcVers As DataColumn
    Private dcRataI As DataColumn
    Private dcRataII As DataColumn
    Private dcRataIIInt As DataColumn
    Private dcRataIITot As DataColumn
    Private dcRataIII As DataColumn
    Private dcRataIIIInt As DataColumn
    Private dcRataIIITot As DataColumn
    Private dcVersRataI As DataColumn
    Private dcVersRataII As DataColumn
    Private dcTerrPartPoss As DataColumn
    Private dcSys_NumArc As DataColumn
    Private dcSys_Identity As DataColumn
    Private dcSys_NumDic As DataColumn

    Friend Sub New()
      MyBase.New("750_079")
      InitClass()
      Me.NomeDatabase = "BNSTUDIO-2024"
      Me.YearForDbUnico = "2024"
      Me.Schema = ""
      Me.OrdineAggiornamento = 0
      Me.ProgramNs="obbedor"
    End Sub

    Friend Sub New(ByVal table As DataTable)
      MyBase.New(table.TableName)
      Me.NomeDatabase = "BNSTUDIO-2024"
      Me.YearForDbUnico = "2024"
      Me.Schema = ""
      Me.OrdineAggiornamento = 0
      Me.ProgramNs="obbedor"
    End Sub

    Friend Sub InitVars()
      Me.dcFLAG = MyBase.Columns("FLAG")
      Me.dcDatVar = MyBase.Columns("DatVar")
      Me.dcOraVar = MyBase.Columns("OraVar")
      Me.dcFlagEdit = MyBase.Columns("FlagEdit")
      Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
      Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
      Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
      Me.dcCalc_M = MyBase.Columns("Calc_M")
      Me.dcValRiv = MyBase.Columns("ValRiv")
      Me.dcImpSos = MyBase.Columns("ImpSos")
      Me.dcImpVer = MyBase.Columns("ImpVer")
      Me.dcImpDaVer = MyBase.Columns("ImpDaVer")
      Me.dcRate = MyBase.Columns("Rate")
      Me.dcVers = MyBase.Columns("Vers")
      Me.dcRataI = MyBase.Columns("RataI")
      Me.dcRataII = MyBase.Columns("RataII")
      Me.dcRataIIInt = MyBase.Columns("RataIIInt")
      Me.dcRataIITot = MyBase.Columns("RataIITot")
      Me.dcRataIII = MyBase.Columns("RataIII")
      Me.dcRataIIIInt = MyBase.Columns("RataIIIInt")
      Me.dcRataIIITot = MyBase.Columns("RataIIITot")
      Me.dcVersRataI = MyBase.Columns("VersRataI")
      Me.dcVersRataII = MyBase.Columns("VersRataII")
      Me.dcTerrPartPoss = MyBase.Columns("TerrPartPoss")
      Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
      Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
      Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
    End Sub

    Private Sub InitClass()
      Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcFLAG.MaxLength = 1
      MyBase.Columns.Add(Me.dcFLAG)

      Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcDatVar.MaxLength = 6
      MyBase.Columns.Add(Me.dcDatVar)

      Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcOraVar.MaxLength = 4
      MyBase.Columns.Add(Me.dcOraVar)

      Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcFlagEdit.MaxLength = 1
      MyBase.Columns.Add(Me.dcFlagEdit)

      Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcChiavePadreDic.MaxLength = 4
      Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(Me.dcChiavePadreDic)

      Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcChiavePadreCustom.MaxLength = 3
      Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(Me.dcChiavePadreCustom)

      Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcChiaveCustom.MaxLength = 3
      Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(Me.dcChiaveCustom)

      Me.dcCalc_M = New DataColumn("Calc_M", GetType(Short), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcCalc_M)

      Me.dcValRiv = New DataColumn("ValRiv", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcValRiv)

      Me.dcImpSos = New DataColumn("ImpSos", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcImpSos)

      Me.dcImpVer = New DataColumn("ImpVer", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcImpVer)

      Me.dcImpDaVer = New DataColumn("ImpDaVer", GetType(Long), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcImpDaVer)

      Me.dcRate = New DataColumn("Rate", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcRate.MaxLength = 1
      MyBase.Columns.Add(Me.dcRate)

      Me.dcVers = New DataColumn("Vers", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcVers.MaxLength = 1
      MyBase.Columns.Add(Me.dcVers)

      Me.dcRataI = New DataColumn("RataI", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcRataI)

      Me.dcRataII = New DataColumn("RataII", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcRataII)

      Me.dcRataIIInt = New DataColumn("RataIIInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcRataIIInt)

      Me.dcRataIITot = New DataColumn("RataIITot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcRataIITot)

      Me.dcRataIII = New DataColumn("RataIII", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcRataIII)

      Me.dcRataIIIInt = New DataColumn("RataIIIInt", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcRataIIIInt)

      Me.dcRataIIITot = New DataColumn("RataIIITot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.dcRataIIITot)

      Me.dcVersRataI = New DataColumn("VersRataI", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcVersRataI.MaxLength = 1
      MyBase.Columns.Add(Me.dcVersRataI)

      Me.dcVersRataII = New DataColumn("VersRataII", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcVersRataII.MaxLength = 1
      MyBase.Columns.Add(Me.dcVersRataII)

      Me.dcTerrPartPoss = New DataColumn("TerrPartPoss", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcTerrPartPoss.MaxLength = 1
      MyBase.Columns.Add(Me.dcTerrPartPoss)

      Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
      Me.dcSys_NumArc.MaxLength = 3
      MyBase.Columns.Add(Me.dcSys_NumArc)

      Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, System.Data.MappingType.Element)
      Me.dcSys_Identity.AllowDBNull = false
      Me.dcSys_Identity.AutoIncrement = true
      Me.dcSys_Identity.AutoIncrementSeed = 1
      Me.dcSys_Identity.AutoIncrementStep = 1
      MyBase.Columns.Add(Me.dcSys_Identity)

      Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Int32), Nothing, System.Data.MappingType.Element)
      Me.dcSys_NumDic.AllowDBNull = false
      MyBase.Columns.Add(Me.dcSys_NumDic)

      Me.Constraints.Add(New UniqueConstraint("Uqc750_079", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))

    End Sub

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

    Public ReadOnly Property Calc_MColumn As DataColumn
      Get
        Return Me.dcCalc_M
      End Get
    End Property

    Public ReadOnly Property ValRivColumn As DataColumn
      Get
        Return Me.dcValRiv
      End Get
    End Property

    Public ReadOnly Property ImpSosColumn As DataColumn
      Get
        Return Me.dcImpSos
      End Get
    End Property

    Public ReadOnly Property ImpVerColumn As DataColumn
      Get
        Return Me.dcImpVer
      End Get
    End Property

    Public ReadOnly Property ImpDaVerColumn As DataColumn
      Get
        Return Me.dcImpDaVer
      End Get
    End Property

    Public ReadOnly Property RateColumn As DataColumn
      Get
        Return Me.dcRate
      End Get
    End Property

    Public ReadOnly Property VersColumn As DataColumn
      Get
        Return Me.dcVers
      End Get
    End Property

    Public ReadOnly Property RataIColumn As DataColumn
      Get
        Return Me.dcRataI
      End Get
    End Property

    Public ReadOnly Property RataIIColumn As DataColumn
      Get
        Return Me.dcRataII
      End Get
    End Property

    Public ReadOnly Property RataIIIntColumn As DataColumn
      Get
        Return Me.dcRataIIInt
      End Get
    End Property

    Public ReadOnly Property RataIITotColumn As DataColumn
      Get
        Return Me.dcRataIITot
      End Get
    End Property

    Public ReadOnly Property RataIIIColumn As DataColumn
      Get
        Return Me.dcRataIII
      End Get
    End Property

    Public ReadOnly Property RataIIIIntColumn As DataColumn
      Get
        Return Me.dcRataIIIInt
      End Get
    End Property

    Public ReadOnly Property RataIIITotColumn As DataColumn
      Get
        Return Me.dcRataIIITot
      End Get
    End Property

    Public ReadOnly Property VersRataIColumn As DataColumn
      Get
        Return Me.dcVersRataI
      End Get
    End Property

    Public ReadOnly Property VersRataIIColumn As DataColumn
      Get
        Return Me.dcVersRataII
      End Get
    End Property

    Public ReadOnly Property TerrPartPossColumn As DataColumn
      Get
        Return Me.dcTerrPartPoss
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

    Public ReadOnly Property Count() As Integer
      Get
        Return Me.Rows.Count
      End Get
    End Property

    Public Default ReadOnly Property Item(ByVal index As Integer) As _750_079Row
      Get
        Return CType(Me.Rows(index), _750_079Row)
      End Get
    End Property

    Public Overrides Function Clone() As DataTable
      Dim cln As _750_079DataTable = CType(MyBase.Clone, _750_079DataTable)
      cln.InitVars()
      Return cln
    End Function

    Public Function New_750_079Row As _750_079Row
      Return CType(Me.NewRow, _750_079Row)
    End Function

    Public Sub Remove_750_079Row(ByVal row As _750_079Row)
      Me.Rows.Remove(row)
      End Sub

    Public Sub Add_750_079Row(ByVal row As _750_079Row )
      Me.Rows.Add(row)
      End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
      Return Me.Rows.GetEnumerator()
      End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
      Return New _750_079Row(builder)
    End Function

    Protected Overrides Function GetRowType() As System.Type
      Return GetType(_750_079Row)
    End Function

    Public Function FindByKey(ChiavePadreDic As String, ChiavePadreCustom As String, ChiaveCustom As String, Sys_NumArc As String, Sys_Identity As Integer) As _750_079Row
      Return CType(Me.Rows.Find( New Object()  {ChiavePadreDic,ChiavePadreCustom,ChiaveCustom,Sys_NumArc,Sys_Identity}), _750_079Row)
    End Function

  End Class

  <DebuggerStepThrough()> Public Class _750_079Row
    Inherits DataRowBase

    Private dt750_079 As _750_079DataTable

    Friend Sub New(ByVal rb As DataRowBuilder)
      MyBase.New(rb)
      Me.dt750_079 = CType(Me.Table, _750_079DataTable)
    End Sub

    Public Property FLAG() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.FLAGColumn), Me.dt750_079.FLAGColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.FLAGColumn), value, Me.dt750_079.FLAGColumn.ColumnName)
      End Set
    End Property

    Public Property DatVar() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.DatVarColumn), Me.dt750_079.DatVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.DatVarColumn), value, Me.dt750_079.DatVarColumn.ColumnName)
      End Set
    End Property

    Public Property OraVar() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.OraVarColumn), Me.dt750_079.OraVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.OraVarColumn), value, Me.dt750_079.OraVarColumn.ColumnName)
      End Set
    End Property

    Public Property FlagEdit() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.FlagEditColumn), Me.dt750_079.FlagEditColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.FlagEditColumn), value, Me.dt750_079.FlagEditColumn.ColumnName)
      End Set
    End Property

    Public Property ChiavePadreDic() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.ChiavePadreDicColumn), Me.dt750_079.ChiavePadreDicColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.ChiavePadreDicColumn), value, Me.dt750_079.ChiavePadreDicColumn.ColumnName)
      End Set
    End Property

    Public Property ChiavePadreCustom() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.ChiavePadreCustomColumn), Me.dt750_079.ChiavePadreCustomColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.ChiavePadreCustomColumn), value, Me.dt750_079.ChiavePadreCustomColumn.ColumnName)
      End Set
    End Property

    Public Property ChiaveCustom() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.ChiaveCustomColumn), Me.dt750_079.ChiaveCustomColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.ChiaveCustomColumn), value, Me.dt750_079.ChiaveCustomColumn.ColumnName)
      End Set
    End Property

    Public Property Calc_M() As Short
      Get
        return MyBase.GetFieldShort(Me(Me.dt750_079.Calc_MColumn), Me.dt750_079.Calc_MColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        If "0|1".Contains(Value.ToString()) = False Then
          MsgBox(string.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_M della tabella 750_079",Value.ToString()))
          Exit Property
        End If
        MyBase.SetField(Me(Me.dt750_079.Calc_MColumn), value, Me.dt750_079.Calc_MColumn.ColumnName)
      End Set
    End Property

    Public Property ValRiv() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dt750_079.ValRivColumn), Me.dt750_079.ValRivColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Long)
        MyBase.SetField(Me(Me.dt750_079.ValRivColumn), value, Me.dt750_079.ValRivColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property ValRiv(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dt750_079.ValRivColumn), Me.dt750_079.ValRivColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property ImpSos() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dt750_079.ImpSosColumn), Me.dt750_079.ImpSosColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Long)
        MyBase.SetField(Me(Me.dt750_079.ImpSosColumn), value, Me.dt750_079.ImpSosColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property ImpSos(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dt750_079.ImpSosColumn), Me.dt750_079.ImpSosColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property ImpVer() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dt750_079.ImpVerColumn), Me.dt750_079.ImpVerColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Long)
        MyBase.SetField(Me(Me.dt750_079.ImpVerColumn), value, Me.dt750_079.ImpVerColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property ImpVer(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dt750_079.ImpVerColumn), Me.dt750_079.ImpVerColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property ImpDaVer() As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dt750_079.ImpDaVerColumn), Me.dt750_079.ImpDaVerColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Long)
        MyBase.SetField(Me(Me.dt750_079.ImpDaVerColumn), value, Me.dt750_079.ImpDaVerColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property ImpDaVer(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldlong(Me(Me.dt750_079.ImpDaVerColumn), Me.dt750_079.ImpDaVerColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Rate() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.RateColumn), Me.dt750_079.RateColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.RateColumn), value, Me.dt750_079.RateColumn.ColumnName)
      End Set
    End Property

    Public Property Vers() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.VersColumn), Me.dt750_079.VersColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.VersColumn), value, Me.dt750_079.VersColumn.ColumnName)
      End Set
    End Property

    Public Property RataI() As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIColumn), Me.dt750_079.RataIColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Decimal)
        MyBase.SetField(Me(Me.dt750_079.RataIColumn), value, Me.dt750_079.RataIColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property RataI(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIColumn), Me.dt750_079.RataIColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property RataII() As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIIColumn), Me.dt750_079.RataIIColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Decimal)
        MyBase.SetField(Me(Me.dt750_079.RataIIColumn), value, Me.dt750_079.RataIIColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property RataII(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIIColumn), Me.dt750_079.RataIIColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property RataIIInt() As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIIIntColumn), Me.dt750_079.RataIIIntColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Decimal)
        MyBase.SetField(Me(Me.dt750_079.RataIIIntColumn), value, Me.dt750_079.RataIIIntColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property RataIIInt(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIIIntColumn), Me.dt750_079.RataIIIntColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property RataIITot() As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIITotColumn), Me.dt750_079.RataIITotColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Decimal)
        MyBase.SetField(Me(Me.dt750_079.RataIITotColumn), value, Me.dt750_079.RataIITotColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property RataIITot(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIITotColumn), Me.dt750_079.RataIITotColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property RataIII() As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIIIColumn), Me.dt750_079.RataIIIColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Decimal)
        MyBase.SetField(Me(Me.dt750_079.RataIIIColumn), value, Me.dt750_079.RataIIIColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property RataIII(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIIIColumn), Me.dt750_079.RataIIIColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property RataIIIInt() As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIIIIntColumn), Me.dt750_079.RataIIIIntColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Decimal)
        MyBase.SetField(Me(Me.dt750_079.RataIIIIntColumn), value, Me.dt750_079.RataIIIIntColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property RataIIIInt(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIIIIntColumn), Me.dt750_079.RataIIIIntColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property RataIIITot() As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIIITotColumn), Me.dt750_079.RataIIITotColumn.ColumnName, false)
      End Get
      Set(ByVal Value As Decimal)
        MyBase.SetField(Me(Me.dt750_079.RataIIITotColumn), value, Me.dt750_079.RataIIITotColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property RataIIITot(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(Me(Me.dt750_079.RataIIITotColumn), Me.dt750_079.RataIIITotColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property VersRataI() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.VersRataIColumn), Me.dt750_079.VersRataIColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.VersRataIColumn), value, Me.dt750_079.VersRataIColumn.ColumnName)
      End Set
    End Property

    Public Property VersRataII() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.VersRataIIColumn), Me.dt750_079.VersRataIIColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.VersRataIIColumn), value, Me.dt750_079.VersRataIIColumn.ColumnName)
      End Set
    End Property

    Public Property TerrPartPoss() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.TerrPartPossColumn), Me.dt750_079.TerrPartPossColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.TerrPartPossColumn), value, Me.dt750_079.TerrPartPossColumn.ColumnName)
      End Set
    End Property

    Public Property Sys_NumArc() As String
      Get
        Return MyBase.GetFieldString(Me(Me.dt750_079.Sys_NumArcColumn), Me.dt750_079.Sys_NumArcColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        MyBase.SetField(Me(Me.dt750_079.Sys_NumArcColumn), value, Me.dt750_079.Sys_NumArcColumn.ColumnName)
      End Set
    End Property

    Public Property Sys_Identity() As Int32
      Get
        Return MyBase.GetFieldInt(Me(Me.dt750_079.Sys_IdentityColumn), Me.dt750_079.Sys_IdentityColumn.ColumnName)
      End Get
      Set(ByVal Value As Int32)
        MyBase.SetField(Me(Me.dt750_079.Sys_IdentityColumn), value, Me.dt750_079.Sys_IdentityColumn.ColumnName)
      End Set
    End Property

    Public Property Sys_NumDic() As Int32
      Get
        Return MyBase.GetFieldInt(Me(Me.dt750_079.Sys_NumDicColumn), Me.dt750_079.Sys_NumDicColumn.ColumnName)
      End Get
      Set(ByVal Value As Int32)
        MyBase.SetField(Me(Me.dt750_079.Sys_NumDicColumn), value, Me.dt750_079.Sys_NumDicColumn.ColumnName)
      End Set
    End Property

  End Class

End Class
