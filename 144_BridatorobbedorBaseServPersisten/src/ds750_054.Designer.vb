Option Strict Off
Option Explicit On

Imports System
Imports System.Collections
Imports System.Data
Imports System.Data.SqlTypes
Imports System.ComponentModel
Imports System.Diagnostics
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Runtime.CompilerServices


'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Serializable(), _
System.Diagnostics.DebuggerStepThrough()> Public Class ds750_054
  Inherits DataSetBase


  Private dt750_054 As _750_054DataTable

#Region " Costruttori "

  Public Sub New()
    MyBase.New()

    InitClass()
  End Sub

  Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
    MyBase.New()

    Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
    If strSchema IsNot Nothing Then
      Dim dsTmp As DataSet = New DataSet()
      dsTmp.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

      ' ora trasferisco i dati nelle viste fortemente tipizzate previste
      If dsTmp.Tables("750_054") IsNot Nothing Then
        MyBase.Tables.Add(New _750_054DataTable(dsTmp.Tables("750_054")))
      End If

      Me.DataSetName = dsTmp.DataSetName
      Me.EnforceConstraints = dsTmp.EnforceConstraints

      Merge(dsTmp, False, System.Data.MissingSchemaAction.Add)
      InitVars()
    Else
      InitClass()
    End If
    GetSerializationData(info, context)
  End Sub

#End Region ' Costruttori 

  <EditorBrowsable(EditorBrowsableState.Advanced)> _
    Friend Sub InitVars()
    dt750_054 = CType(MyBase.Tables("750_054"), _750_054DataTable)
    If dt750_054 IsNot Nothing Then
      dt750_054.InitVars()
    End If

  End Sub

  Private Sub InitClass()
    Me.DataSetName = "ds750_054"
    Me.EnforceConstraints = True
    dt750_054 = New _750_054DataTable()
    MyBase.Tables.Add(dt750_054)
  End Sub

  <EditorBrowsable(EditorBrowsableState.Advanced)> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
  End Function

  <EditorBrowsable(EditorBrowsableState.Advanced)> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
  End Function

  <EditorBrowsable(EditorBrowsableState.Advanced)> _
     Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
    Dim tmptable As DataTable
    For Each tmptable In Tables
      If Equals(tmptable.GetType, objtype) Then
        Return CType(tmptable, DataTableBase)
      End If
    Next
    Return Nothing
  End Function

  <DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property _750_054() As _750_054DataTable
    Get
      Return dt750_054
    End Get
  End Property

  <EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public Overrides Function Clone() As DataSet
    Dim cln As ds750_054 = CType(MyBase.Clone, ds750_054)
    cln.InitVars()
    Return cln
  End Function

#Region "                 DataTable ""6188"": 750_054                  "
  '''<summary>
  '''Represents the strongly named DataTable class.
  '''</summary>
  <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_054DataTable
    Inherits DataTableBase
    Implements IEnumerable
    ' pubblica colonne

    Private dcFLAG As DataColumn
    Private dcDatVar As DataColumn
    Private dcOraVar As DataColumn
    Private dcFlagEdit As DataColumn
    Private dcChiavePadre As DataColumn
    Private dcChiaveCustom As DataColumn
    Private dcCalc_H As DataColumn
    Private dcH7 As DataColumn
    Private dcH7RedMin As DataColumn
    Private dcH8 As DataColumn
    Private dcH9Res As DataColumn
    Private dcH9 As DataColumn
    Private dcH10PerPeriodo As DataColumn
    Private dcH10PerLim As DataColumn
    Private dcH10PerPiena As DataColumn
    Private dcH10 As DataColumn
    Private dcH11ACE As DataColumn
    Private dcH11 As DataColumn
    Private dcH12 As DataColumn
    Private dcH13 As DataColumn
    Private dcH14 As DataColumn
    Private dcH15 As DataColumn
    Private dcTotCreLim As DataColumn
    Private dcTotOrdFondi As DataColumn
    Private dcTotRitImp As DataColumn
    Private dcTotRitArtPro As DataColumn
    Private dcTotRitSempl As DataColumn
    Private dcTotCreImp As DataColumn
    Private dcTotCreArtPro As DataColumn
    Private dcTotCreSempl As DataColumn
    Private dcTotPerdOrdZFUIll As DataColumn
    Private dcTotPerdOrdZFU As DataColumn
    Private dcH7_Ires As DataColumn
    Private dcH7RedMin_Ires As DataColumn
    Private dcH8_Ires As DataColumn
    Private dcH9Res_Ires As DataColumn
    Private dcH9_Ires As DataColumn
    Private dcH10PerPeriodo_Ires As DataColumn
    Private dcH10PerLim_Ires As DataColumn
    Private dcH10PerPiena_Ires As DataColumn
    Private dcH10_Ires As DataColumn
    Private dcH11ACE_Ires As DataColumn
    Private dcH11_Ires As DataColumn
    Private dcH12_Ires As DataColumn
    Private dcH13_Ires As DataColumn
    Private dcH14_Ires As DataColumn
    Private dcH15_Ires As DataColumn
    Private dcNumSezI As DataColumn
    Private dcH9PerdPienaCod1 As DataColumn
    Private dcH9PerdPienaCod1_Ires As DataColumn
    Private dcSys_NumArc As DataColumn
    Private dcSys_Identity As DataColumn
    Private dcSys_NumDic As DataColumn

    Friend Sub New()
      MyBase.New("750_054")
      InitClass()
      MyBase.NomeDatabase = "BNSTUDIO-2024"
      MyBase.YearForDbUnico = "2024"
      MyBase.Schema = ""
      MyBase.OrdineAggiornamento = 0
      MyBase.ProgramNs = "obbedor"
    End Sub

    Friend Sub New(ByVal table As DataTable)
      MyBase.New(table.TableName)
      MyBase.NomeDatabase = "BNSTUDIO-2024"
      MyBase.YearForDbUnico = "2024"
      MyBase.Schema = ""
      MyBase.OrdineAggiornamento = 0
      MyBase.ProgramNs = "obbedor"
    End Sub

    Friend Sub InitVars()
      dcFLAG = Columns("FLAG")
      dcDatVar = Columns("DatVar")
      dcOraVar = Columns("OraVar")
      dcFlagEdit = Columns("FlagEdit")
      dcChiavePadre = Columns("ChiavePadre")
      dcChiaveCustom = Columns("ChiaveCustom")
      dcCalc_H = Columns("Calc_H")
      dcH7 = Columns("H7")
      dcH7RedMin = Columns("H7RedMin")
      dcH8 = Columns("H8")
      dcH9Res = Columns("H9Res")
      dcH9 = Columns("H9")
      dcH10PerPeriodo = Columns("H10PerPeriodo")
      dcH10PerLim = Columns("H10PerLim")
      dcH10PerPiena = Columns("H10PerPiena")
      dcH10 = Columns("H10")
      dcH11ACE = Columns("H11ACE")
      dcH11 = Columns("H11")
      dcH12 = Columns("H12")
      dcH13 = Columns("H13")
      dcH14 = Columns("H14")
      dcH15 = Columns("H15")
      dcTotCreLim = Columns("TotCreLim")
      dcTotOrdFondi = Columns("TotOrdFondi")
      dcTotRitImp = Columns("TotRitImp")
      dcTotRitArtPro = Columns("TotRitArtPro")
      dcTotRitSempl = Columns("TotRitSempl")
      dcTotCreImp = Columns("TotCreImp")
      dcTotCreArtPro = Columns("TotCreArtPro")
      dcTotCreSempl = Columns("TotCreSempl")
      dcTotPerdOrdZFUIll = Columns("TotPerdOrdZFUIll")
      dcTotPerdOrdZFU = Columns("TotPerdOrdZFU")
      dcH7_Ires = Columns("H7_Ires")
      dcH7RedMin_Ires = Columns("H7RedMin_Ires")
      dcH8_Ires = Columns("H8_Ires")
      dcH9Res_Ires = Columns("H9Res_Ires")
      dcH9_Ires = Columns("H9_Ires")
      dcH10PerPeriodo_Ires = Columns("H10PerPeriodo_Ires")
      dcH10PerLim_Ires = Columns("H10PerLim_Ires")
      dcH10PerPiena_Ires = Columns("H10PerPiena_Ires")
      dcH10_Ires = Columns("H10_Ires")
      dcH11ACE_Ires = Columns("H11ACE_Ires")
      dcH11_Ires = Columns("H11_Ires")
      dcH12_Ires = Columns("H12_Ires")
      dcH13_Ires = Columns("H13_Ires")
      dcH14_Ires = Columns("H14_Ires")
      dcH15_Ires = Columns("H15_Ires")
      dcNumSezI = Columns("NumSezI")
      dcH9PerdPienaCod1 = Columns("H9PerdPienaCod1")
      dcH9PerdPienaCod1_Ires = Columns("H9PerdPienaCod1_Ires")
      dcSys_NumArc = Columns("Sys_NumArc")
      dcSys_Identity = Columns("Sys_Identity")
      dcSys_NumDic = Columns("Sys_NumDic")
    End Sub

    Private Sub InitClass()
      dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcFLAG.MaxLength = 1
      Columns.Add(dcFLAG)
      dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcDatVar.MaxLength = 6
      Columns.Add(dcDatVar)
      dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOraVar.MaxLength = 4
      Columns.Add(dcOraVar)
      dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcFlagEdit.MaxLength = 1
      Columns.Add(dcFlagEdit)
      dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiavePadre.MaxLength = 4
      dcChiavePadre.ExtendedProperties.Add("PK", True)
      Columns.Add(dcChiavePadre)
      dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiaveCustom.MaxLength = 3
      dcChiaveCustom.ExtendedProperties.Add("PK", True)
      Columns.Add(dcChiaveCustom)
      dcCalc_H = New DataColumn("Calc_H", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcCalc_H)
      dcH7 = New DataColumn("H7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH7)
      dcH7RedMin = New DataColumn("H7RedMin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH7RedMin)
      dcH8 = New DataColumn("H8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH8)
      dcH9Res = New DataColumn("H9Res", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH9Res)
      dcH9 = New DataColumn("H9", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH9)
      dcH10PerPeriodo = New DataColumn("H10PerPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH10PerPeriodo)
      dcH10PerLim = New DataColumn("H10PerLim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH10PerLim)
      dcH10PerPiena = New DataColumn("H10PerPiena", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH10PerPiena)
      dcH10 = New DataColumn("H10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH10)
      dcH11ACE = New DataColumn("H11ACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH11ACE)
      dcH11 = New DataColumn("H11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH11)
      dcH12 = New DataColumn("H12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH12)
      dcH13 = New DataColumn("H13", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH13)
      dcH14 = New DataColumn("H14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH14)
      dcH15 = New DataColumn("H15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH15)
      dcTotCreLim = New DataColumn("TotCreLim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcTotCreLim)
      dcTotOrdFondi = New DataColumn("TotOrdFondi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcTotOrdFondi)
      dcTotRitImp = New DataColumn("TotRitImp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcTotRitImp)
      dcTotRitArtPro = New DataColumn("TotRitArtPro", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcTotRitArtPro)
      dcTotRitSempl = New DataColumn("TotRitSempl", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcTotRitSempl)
      dcTotCreImp = New DataColumn("TotCreImp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcTotCreImp)
      dcTotCreArtPro = New DataColumn("TotCreArtPro", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcTotCreArtPro)
      dcTotCreSempl = New DataColumn("TotCreSempl", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcTotCreSempl)
      dcTotPerdOrdZFUIll = New DataColumn("TotPerdOrdZFUIll", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcTotPerdOrdZFUIll)
      dcTotPerdOrdZFU = New DataColumn("TotPerdOrdZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcTotPerdOrdZFU)
      dcH7_Ires = New DataColumn("H7_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH7_Ires)
      dcH7RedMin_Ires = New DataColumn("H7RedMin_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH7RedMin_Ires)
      dcH8_Ires = New DataColumn("H8_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH8_Ires)
      dcH9Res_Ires = New DataColumn("H9Res_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH9Res_Ires)
      dcH9_Ires = New DataColumn("H9_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH9_Ires)
      dcH10PerPeriodo_Ires = New DataColumn("H10PerPeriodo_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH10PerPeriodo_Ires)
      dcH10PerLim_Ires = New DataColumn("H10PerLim_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH10PerLim_Ires)
      dcH10PerPiena_Ires = New DataColumn("H10PerPiena_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH10PerPiena_Ires)
      dcH10_Ires = New DataColumn("H10_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH10_Ires)
      dcH11ACE_Ires = New DataColumn("H11ACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH11ACE_Ires)
      dcH11_Ires = New DataColumn("H11_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH11_Ires)
      dcH12_Ires = New DataColumn("H12_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH12_Ires)
      dcH13_Ires = New DataColumn("H13_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH13_Ires)
      dcH14_Ires = New DataColumn("H14_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH14_Ires)
      dcH15_Ires = New DataColumn("H15_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH15_Ires)
      dcNumSezI = New DataColumn("NumSezI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcNumSezI)
      dcH9PerdPienaCod1 = New DataColumn("H9PerdPienaCod1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH9PerdPienaCod1)
      dcH9PerdPienaCod1_Ires = New DataColumn("H9PerdPienaCod1_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Columns.Add(dcH9PerdPienaCod1_Ires)
      dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcSys_NumArc.MaxLength = 3
      Columns.Add(dcSys_NumArc)
      dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      dcSys_Identity.AllowDBNull = False
      dcSys_Identity.AutoIncrement = True
      dcSys_Identity.AutoIncrementSeed = 1
      dcSys_Identity.AutoIncrementStep = 1
      Columns.Add(dcSys_Identity)
      dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      dcSys_NumDic.AllowDBNull = False
      Columns.Add(dcSys_NumDic)

      Constraints.Add(New UniqueConstraint("Uqc750_054", New System.Data.DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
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

    Public ReadOnly Property Calc_HColumn() As DataColumn
      Get
        Return dcCalc_H
      End Get
    End Property

    Public ReadOnly Property H7Column() As DataColumn
      Get
        Return dcH7
      End Get
    End Property

    Public ReadOnly Property H7RedMinColumn() As DataColumn
      Get
        Return dcH7RedMin
      End Get
    End Property

    Public ReadOnly Property H8Column() As DataColumn
      Get
        Return dcH8
      End Get
    End Property

    Public ReadOnly Property H9ResColumn() As DataColumn
      Get
        Return dcH9Res
      End Get
    End Property

    Public ReadOnly Property H9Column() As DataColumn
      Get
        Return dcH9
      End Get
    End Property

    Public ReadOnly Property H10PerPeriodoColumn() As DataColumn
      Get
        Return dcH10PerPeriodo
      End Get
    End Property

    Public ReadOnly Property H10PerLimColumn() As DataColumn
      Get
        Return dcH10PerLim
      End Get
    End Property

    Public ReadOnly Property H10PerPienaColumn() As DataColumn
      Get
        Return dcH10PerPiena
      End Get
    End Property

    Public ReadOnly Property H10Column() As DataColumn
      Get
        Return dcH10
      End Get
    End Property

    Public ReadOnly Property H11ACEColumn() As DataColumn
      Get
        Return dcH11ACE
      End Get
    End Property

    Public ReadOnly Property H11Column() As DataColumn
      Get
        Return dcH11
      End Get
    End Property

    Public ReadOnly Property H12Column() As DataColumn
      Get
        Return dcH12
      End Get
    End Property

    Public ReadOnly Property H13Column() As DataColumn
      Get
        Return dcH13
      End Get
    End Property

    Public ReadOnly Property H14Column() As DataColumn
      Get
        Return dcH14
      End Get
    End Property

    Public ReadOnly Property H15Column() As DataColumn
      Get
        Return dcH15
      End Get
    End Property

    Public ReadOnly Property TotCreLimColumn() As DataColumn
      Get
        Return dcTotCreLim
      End Get
    End Property

    Public ReadOnly Property TotOrdFondiColumn() As DataColumn
      Get
        Return dcTotOrdFondi
      End Get
    End Property

    Public ReadOnly Property TotRitImpColumn() As DataColumn
      Get
        Return dcTotRitImp
      End Get
    End Property

    Public ReadOnly Property TotRitArtProColumn() As DataColumn
      Get
        Return dcTotRitArtPro
      End Get
    End Property

    Public ReadOnly Property TotRitSemplColumn() As DataColumn
      Get
        Return dcTotRitSempl
      End Get
    End Property

    Public ReadOnly Property TotCreImpColumn() As DataColumn
      Get
        Return dcTotCreImp
      End Get
    End Property

    Public ReadOnly Property TotCreArtProColumn() As DataColumn
      Get
        Return dcTotCreArtPro
      End Get
    End Property

    Public ReadOnly Property TotCreSemplColumn() As DataColumn
      Get
        Return dcTotCreSempl
      End Get
    End Property

    Public ReadOnly Property TotPerdOrdZFUIllColumn() As DataColumn
      Get
        Return dcTotPerdOrdZFUIll
      End Get
    End Property

    Public ReadOnly Property TotPerdOrdZFUColumn() As DataColumn
      Get
        Return dcTotPerdOrdZFU
      End Get
    End Property

    Public ReadOnly Property H7_IresColumn() As DataColumn
      Get
        Return dcH7_Ires
      End Get
    End Property

    Public ReadOnly Property H7RedMin_IresColumn() As DataColumn
      Get
        Return dcH7RedMin_Ires
      End Get
    End Property

    Public ReadOnly Property H8_IresColumn() As DataColumn
      Get
        Return dcH8_Ires
      End Get
    End Property

    Public ReadOnly Property H9Res_IresColumn() As DataColumn
      Get
        Return dcH9Res_Ires
      End Get
    End Property

    Public ReadOnly Property H9_IresColumn() As DataColumn
      Get
        Return dcH9_Ires
      End Get
    End Property

    Public ReadOnly Property H10PerPeriodo_IresColumn() As DataColumn
      Get
        Return dcH10PerPeriodo_Ires
      End Get
    End Property

    Public ReadOnly Property H10PerLim_IresColumn() As DataColumn
      Get
        Return dcH10PerLim_Ires
      End Get
    End Property

    Public ReadOnly Property H10PerPiena_IresColumn() As DataColumn
      Get
        Return dcH10PerPiena_Ires
      End Get
    End Property

    Public ReadOnly Property H10_IresColumn() As DataColumn
      Get
        Return dcH10_Ires
      End Get
    End Property

    Public ReadOnly Property H11ACE_IresColumn() As DataColumn
      Get
        Return dcH11ACE_Ires
      End Get
    End Property

    Public ReadOnly Property H11_IresColumn() As DataColumn
      Get
        Return dcH11_Ires
      End Get
    End Property

    Public ReadOnly Property H12_IresColumn() As DataColumn
      Get
        Return dcH12_Ires
      End Get
    End Property

    Public ReadOnly Property H13_IresColumn() As DataColumn
      Get
        Return dcH13_Ires
      End Get
    End Property

    Public ReadOnly Property H14_IresColumn() As DataColumn
      Get
        Return dcH14_Ires
      End Get
    End Property

    Public ReadOnly Property H15_IresColumn() As DataColumn
      Get
        Return dcH15_Ires
      End Get
    End Property

    Public ReadOnly Property NumSezIColumn() As DataColumn
      Get
        Return dcNumSezI
      End Get
    End Property

    Public ReadOnly Property H9PerdPienaCod1Column() As DataColumn
      Get
        Return dcH9PerdPienaCod1
      End Get
    End Property

    Public ReadOnly Property H9PerdPienaCod1_IresColumn() As DataColumn
      Get
        Return dcH9PerdPienaCod1_Ires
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

    Public ReadOnly Property Count() As Integer
      Get
        Return Rows.Count
      End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As _750_054Row
      Get
        Return CType(Rows(index), _750_054Row)
      End Get
    End Property

    Public Overrides Function Clone() As DataTable
      Dim cln As _750_054DataTable = CType(MyBase.Clone, _750_054DataTable)
      cln.InitVars()
      Return cln
    End Function

    Public Function New_750_054Row() As _750_054Row
      Return CType(Me.NewRow, _750_054Row)
    End Function

    Public Sub Remove_750_054Row(ByVal row As _750_054Row)
      Me.Rows.Remove(row)
    End Sub

    Public Sub Add_750_054Row(ByVal row As _750_054Row)
      Rows.Add(row)
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
      Return Me.Rows.GetEnumerator
    End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
      Return New _750_054Row(builder)
    End Function

    Protected Overrides Function GetRowType() As System.Type
      Return GetType(_750_054Row)
    End Function

#Region "IMPORTXSD750_054_TABLE"

    Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_054Row
      Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_054Row)
    End Function

#End Region

  End Class

#End Region ' DataTable "6188": 750_054 

#Region "                 DataRow ""6188"": 750_054                  "
  '''<summary>
  '''Represents strongly named DataRow class.
  ''' 
  '''</summary>
  <DebuggerStepThrough()> _
    Public Class _750_054Row
    Inherits DataRowBase

    Private dt750_054 As _750_054DataTable

    Friend Sub New(ByVal rb As DataRowBuilder)
      MyBase.New(rb)
      dt750_054 = CType(Me.Table, _750_054DataTable)
    End Sub

    Public Property FLAG() As String
      Get
        Dim tmpCol As DataColumn = dt750_054.FLAGColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As String = Me.GetFieldString(tempValue, dt750_054.FLAGColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As String)
        Dim tmpCol As DataColumn = dt750_054.FLAGColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.FLAGColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public Property DatVar() As String
      Get
        Dim tmpCol As DataColumn = dt750_054.DatVarColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As String = Me.GetFieldString(tempValue, dt750_054.DatVarColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As String)
        Dim tmpCol As DataColumn = dt750_054.DatVarColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.DatVarColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public Property OraVar() As String
      Get
        Dim tmpCol As DataColumn = dt750_054.OraVarColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As String = Me.GetFieldString(tempValue, dt750_054.OraVarColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As String)
        Dim tmpCol As DataColumn = dt750_054.OraVarColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.OraVarColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public Property FlagEdit() As String
      Get
        Dim tmpCol As DataColumn = dt750_054.FlagEditColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As String = Me.GetFieldString(tempValue, dt750_054.FlagEditColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As String)
        Dim tmpCol As DataColumn = dt750_054.FlagEditColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.FlagEditColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public Property ChiavePadre() As String
      Get
        Dim tmpCol As DataColumn = dt750_054.ChiavePadreColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As String = Me.GetFieldString(tempValue, dt750_054.ChiavePadreColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As String)
        Dim tmpCol As DataColumn = dt750_054.ChiavePadreColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.ChiavePadreColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public Property ChiaveCustom() As String
      Get
        Dim tmpCol As DataColumn = dt750_054.ChiaveCustomColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As String = Me.GetFieldString(tempValue, dt750_054.ChiaveCustomColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As String)
        Dim tmpCol As DataColumn = dt750_054.ChiaveCustomColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.ChiaveCustomColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public Property Calc_H() As Short
      Get
        Dim tmpCol As DataColumn = dt750_054.Calc_HColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Short = Me.GetFieldShort(tempValue, dt750_054.Calc_HColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Short)
        If Not "0|1".Contains(Value.ToString) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_H della tabella 750_054", Value.ToString))
          Exit Property
        End If
        Dim tmpCol As DataColumn = dt750_054.Calc_HColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.Calc_HColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public Property H7() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H7Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H7Column.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H7Column
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H7Column.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H7(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H7Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H7Column.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H7RedMin() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H7RedMinColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H7RedMinColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H7RedMinColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H7RedMinColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H7RedMin(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H7RedMinColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H7RedMinColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H8() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H8Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H8Column.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H8Column
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H8Column.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H8(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H8Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H8Column.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H9Res() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9ResColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9ResColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H9ResColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H9ResColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H9Res(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9ResColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9ResColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H9() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9Column.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H9Column
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H9Column.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H9(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9Column.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H10PerPeriodo() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerPeriodoColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerPeriodoColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H10PerPeriodoColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H10PerPeriodoColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H10PerPeriodo(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerPeriodoColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerPeriodoColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H10PerLim() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerLimColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerLimColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H10PerLimColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H10PerLimColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H10PerLim(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerLimColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerLimColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H10PerPiena() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerPienaColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerPienaColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H10PerPienaColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H10PerPienaColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H10PerPiena(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerPienaColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerPienaColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H10() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10Column.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H10Column
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H10Column.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H10(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10Column.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H11ACE() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H11ACEColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H11ACEColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H11ACEColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H11ACEColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H11ACE(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H11ACEColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H11ACEColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H11() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H11Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H11Column.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H11Column
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H11Column.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H11(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H11Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H11Column.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H12() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H12Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H12Column.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H12Column
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H12Column.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H12(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H12Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H12Column.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H13() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H13Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H13Column.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H13Column
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H13Column.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H13(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H13Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H13Column.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H14() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H14Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H14Column.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H14Column
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H14Column.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H14(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H14Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H14Column.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H15() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H15Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H15Column.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H15Column
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H15Column.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H15(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H15Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H15Column.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property TotCreLim() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotCreLimColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotCreLimColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.TotCreLimColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.TotCreLimColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property TotCreLim(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotCreLimColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotCreLimColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property TotOrdFondi() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotOrdFondiColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotOrdFondiColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.TotOrdFondiColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.TotOrdFondiColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property TotOrdFondi(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotOrdFondiColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotOrdFondiColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property TotRitImp() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotRitImpColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotRitImpColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.TotRitImpColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.TotRitImpColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property TotRitImp(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotRitImpColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotRitImpColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property TotRitArtPro() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotRitArtProColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotRitArtProColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.TotRitArtProColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.TotRitArtProColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property TotRitArtPro(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotRitArtProColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotRitArtProColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property TotRitSempl() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotRitSemplColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotRitSemplColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.TotRitSemplColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.TotRitSemplColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property TotRitSempl(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotRitSemplColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotRitSemplColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property TotCreImp() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotCreImpColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotCreImpColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.TotCreImpColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.TotCreImpColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property TotCreImp(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotCreImpColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotCreImpColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property TotCreArtPro() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotCreArtProColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotCreArtProColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.TotCreArtProColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.TotCreArtProColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property TotCreArtPro(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotCreArtProColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotCreArtProColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property TotCreSempl() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotCreSemplColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotCreSemplColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.TotCreSemplColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.TotCreSemplColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property TotCreSempl(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotCreSemplColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotCreSemplColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property TotPerdOrdZFUIll() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotPerdOrdZFUIllColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotPerdOrdZFUIllColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.TotPerdOrdZFUIllColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.TotPerdOrdZFUIllColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property TotPerdOrdZFUIll(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotPerdOrdZFUIllColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotPerdOrdZFUIllColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property TotPerdOrdZFU() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotPerdOrdZFUColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotPerdOrdZFUColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.TotPerdOrdZFUColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.TotPerdOrdZFUColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property TotPerdOrdZFU(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.TotPerdOrdZFUColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.TotPerdOrdZFUColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H7_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H7_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H7_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H7_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H7_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H7_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H7_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H7_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H7RedMin_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H7RedMin_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H7RedMin_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H7RedMin_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H7RedMin_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H7RedMin_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H7RedMin_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H7RedMin_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H8_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H8_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H8_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H8_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H8_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H8_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H8_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H8_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H9Res_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9Res_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9Res_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H9Res_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H9Res_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H9Res_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9Res_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9Res_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H9_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H9_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H9_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H9_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H10PerPeriodo_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerPeriodo_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerPeriodo_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H10PerPeriodo_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H10PerPeriodo_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H10PerPeriodo_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerPeriodo_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerPeriodo_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H10PerLim_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerLim_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerLim_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H10PerLim_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H10PerLim_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H10PerLim_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerLim_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerLim_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H10PerPiena_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerPiena_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerPiena_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H10PerPiena_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H10PerPiena_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H10PerPiena_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10PerPiena_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10PerPiena_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H10_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H10_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H10_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H10_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H10_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H10_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H11ACE_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H11ACE_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H11ACE_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H11ACE_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H11ACE_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H11ACE_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H11ACE_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H11ACE_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H11_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H11_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H11_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H11_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H11_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H11_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H11_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H11_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H12_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H12_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H12_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H12_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H12_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H12_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H12_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H12_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H13_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H13_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H13_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H13_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H13_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H13_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H13_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H13_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H14_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H14_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H14_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H14_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H14_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H14_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H14_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H14_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H15_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H15_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H15_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H15_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H15_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H15_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H15_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H15_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property NumSezI() As Short
      Get
        Dim tmpCol As DataColumn = dt750_054.NumSezIColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Short = Me.GetFieldShort(tempValue, dt750_054.NumSezIColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Short)
        Dim tmpCol As DataColumn = dt750_054.NumSezIColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.NumSezIColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public Property H9PerdPienaCod1() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9PerdPienaCod1Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9PerdPienaCod1Column.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H9PerdPienaCod1Column
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H9PerdPienaCod1Column.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H9PerdPienaCod1(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9PerdPienaCod1Column
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9PerdPienaCod1Column.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property H9PerdPienaCod1_Ires() As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9PerdPienaCod1_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9PerdPienaCod1_IresColumn.ColumnName, False)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Long)
        Dim tmpCol As DataColumn = dt750_054.H9PerdPienaCod1_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.H9PerdPienaCod1_IresColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public ReadOnly Property H9PerdPienaCod1_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Dim tmpCol As DataColumn = dt750_054.H9PerdPienaCod1_IresColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Long = Me.GetFieldlong(tempValue, dt750_054.H9PerdPienaCod1_IresColumn.ColumnName, bolNegative)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
    End Property

    Public Property Sys_NumArc() As String
      Get
        Dim tmpCol As DataColumn = dt750_054.Sys_NumArcColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As String = Me.GetFieldString(tempValue, dt750_054.Sys_NumArcColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As String)
        Dim tmpCol As DataColumn = dt750_054.Sys_NumArcColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.Sys_NumArcColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public Property Sys_Identity() As Integer
      Get
        Dim tmpCol As DataColumn = dt750_054.Sys_IdentityColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Integer = Me.GetFieldInt(tempValue, dt750_054.Sys_IdentityColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Integer)
        Dim tmpCol As DataColumn = dt750_054.Sys_IdentityColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.Sys_IdentityColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property

    Public Property Sys_NumDic() As Integer
      Get
        Dim tmpCol As DataColumn = dt750_054.Sys_NumDicColumn
        Dim tempValue As Object = Me(tmpCol)
        Dim retVal As Integer = Me.GetFieldInt(tempValue, dt750_054.Sys_NumDicColumn.ColumnName)
        Me(tmpCol) = tempValue
        Return retVal
      End Get
      Set(ByVal Value As Integer)
        Dim tmpCol As DataColumn = dt750_054.Sys_NumDicColumn
        Dim tempValue As Object = Me(tmpCol)
        Me.SetField(tempValue, Value, dt750_054.Sys_NumDicColumn.ColumnName)
        Me(tmpCol) = tempValue
      End Set
    End Property
  End Class
#End Region ' DataRow "6188": 750_054

End Class
