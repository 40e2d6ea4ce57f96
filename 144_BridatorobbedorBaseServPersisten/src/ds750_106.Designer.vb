Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System

<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_106
    Inherits DataSetBase

    Private dt750_106 As _750_106DataTable

    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = info.GetValue("XmlSchema", GetType(System.String))
        If Not (strSchema Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_106")) Is Nothing) Then
                MyBase.Tables.Add(New _750_106DataTable(ds.Tables("750_106")))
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

    Friend Sub InitVars()

        dt750_106 = CType(MyBase.Tables("750_106"), _750_106DataTable)
        If Not (dt750_106 Is Nothing) Then
            dt750_106.InitVars()
        End If
    End Sub 'InitVars

    Private Sub InitClass()
        MyBase.DataSetName = "ds750_106"
        MyBase.EnforceConstraints = True

        dt750_106 = New _750_106DataTable
        MyBase.Tables.Add(dt750_106)
    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ' funzione di utilita' per il recupero della tabella principale dr corrispondente solo al TIPO di classe
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim task As System.Data.DataTable
        For Each task In Me.Tables
            If Object.Equals(task.GetType, objtype) Then
                Return CType(task, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_106() As _750_106DataTable
        Get
            Return dt750_106
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_106 = CType(MyBase.Clone, ds750_106)
        cln.InitVars()
        Return cln
    End Function


    <System.Diagnostics.DebuggerStepThrough()>  _
Public Class _750_106DataTable
Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadre As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcIVAFETotImpDov As System.Data.DataColumn
        Private dcIVAFEEccDicPrec As System.Data.DataColumn
        Private dcIVAFEEccCompF24 As System.Data.DataColumn
        Private dcIVAFEAccVers As System.Data.DataColumn
        Private dcIVAFEImpDeb As System.Data.DataColumn
        Private dcIVAFEImpCred As System.Data.DataColumn
        Private dcIVAFEIAccDov As System.Data.DataColumn
        Private dcIVAFEIAccVer As System.Data.DataColumn
        Private dcIVAFEIIAccDov As System.Data.DataColumn
        Private dcIVAFEIIAccVer As System.Data.DataColumn
        Private dcIVIETotImpDov As System.Data.DataColumn
        Private dcIVIEEccDicPrec As System.Data.DataColumn
        Private dcIVIEEccCompF24 As System.Data.DataColumn
        Private dcIVIEAccVers As System.Data.DataColumn
        Private dcIVIEImpDeb As System.Data.DataColumn
        Private dcIVIEImpCred As System.Data.DataColumn
        Private dcIVIEIAccDov As System.Data.DataColumn
        Private dcIVIEIAccVer As System.Data.DataColumn
        Private dcIVIEIIAccDov As System.Data.DataColumn
        Private dcIVIEIIAccVer As System.Data.DataColumn
        Private dcNumModInsW As System.Data.DataColumn
        Private dcForzaDati As System.Data.DataColumn
        Private dcCriptoTotImpDov As System.Data.DataColumn
        Private dcCriptoEccDicPrec As System.Data.DataColumn
        Private dcCriptoEccCompF24 As System.Data.DataColumn
        Private dcCriptoAccVers As System.Data.DataColumn
        Private dcCriptoImpDeb As System.Data.DataColumn
        Private dcCriptoImpCred As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("750_106")
            InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
            
        End Sub 'New
        
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
            
        End Sub
        
        Friend Sub InitVars()
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadre = MyBase.Columns("ChiavePadre")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcIVAFETotImpDov = MyBase.Columns("IVAFETotImpDov")
            dcIVAFEEccDicPrec = MyBase.Columns("IVAFEEccDicPrec")
            dcIVAFEEccCompF24 = MyBase.Columns("IVAFEEccCompF24")
            dcIVAFEAccVers = MyBase.Columns("IVAFEAccVers")
            dcIVAFEImpDeb = MyBase.Columns("IVAFEImpDeb")
            dcIVAFEImpCred = MyBase.Columns("IVAFEImpCred")
            dcIVAFEIAccDov = MyBase.Columns("IVAFEIAccDov")
            dcIVAFEIAccVer = MyBase.Columns("IVAFEIAccVer")
            dcIVAFEIIAccDov = MyBase.Columns("IVAFEIIAccDov")
            dcIVAFEIIAccVer = MyBase.Columns("IVAFEIIAccVer")
            dcIVIETotImpDov = MyBase.Columns("IVIETotImpDov")
            dcIVIEEccDicPrec = MyBase.Columns("IVIEEccDicPrec")
            dcIVIEEccCompF24 = MyBase.Columns("IVIEEccCompF24")
            dcIVIEAccVers = MyBase.Columns("IVIEAccVers")
            dcIVIEImpDeb = MyBase.Columns("IVIEImpDeb")
            dcIVIEImpCred = MyBase.Columns("IVIEImpCred")
            dcIVIEIAccDov = MyBase.Columns("IVIEIAccDov")
            dcIVIEIAccVer = MyBase.Columns("IVIEIAccVer")
            dcIVIEIIAccDov = MyBase.Columns("IVIEIIAccDov")
            dcIVIEIIAccVer = MyBase.Columns("IVIEIIAccVer")
            dcNumModInsW = MyBase.Columns("NumModInsW")
            dcForzaDati = MyBase.Columns("ForzaDati")
            dcCriptoTotImpDov = MyBase.Columns("CriptoTotImpDov")
            dcCriptoEccDicPrec = MyBase.Columns("CriptoEccDicPrec")
            dcCriptoEccCompF24 = MyBase.Columns("CriptoEccCompF24")
            dcCriptoAccVers = MyBase.Columns("CriptoAccVers")
            dcCriptoImpDeb = MyBase.Columns("CriptoImpDeb")
            dcCriptoImpCred = MyBase.Columns("CriptoImpCred")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")

        End Sub 'InitVars
        
        Private Sub InitClass()
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            dcIVAFETotImpDov = New System.Data.DataColumn("IVAFETotImpDov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFETotImpDov)
            dcIVAFEEccDicPrec = New System.Data.DataColumn("IVAFEEccDicPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFEEccDicPrec)
            dcIVAFEEccCompF24 = New System.Data.DataColumn("IVAFEEccCompF24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFEEccCompF24)
            dcIVAFEAccVers = New System.Data.DataColumn("IVAFEAccVers", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFEAccVers)
            dcIVAFEImpDeb = New System.Data.DataColumn("IVAFEImpDeb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFEImpDeb)
            dcIVAFEImpCred = New System.Data.DataColumn("IVAFEImpCred", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFEImpCred)
            dcIVAFEIAccDov = New System.Data.DataColumn("IVAFEIAccDov", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFEIAccDov)
            dcIVAFEIAccVer = New System.Data.DataColumn("IVAFEIAccVer", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFEIAccVer)
            dcIVAFEIIAccDov = New System.Data.DataColumn("IVAFEIIAccDov", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFEIIAccDov)
            dcIVAFEIIAccVer = New System.Data.DataColumn("IVAFEIIAccVer", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVAFEIIAccVer)
            dcIVIETotImpDov = New System.Data.DataColumn("IVIETotImpDov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIETotImpDov)
            dcIVIEEccDicPrec = New System.Data.DataColumn("IVIEEccDicPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIEEccDicPrec)
            dcIVIEEccCompF24 = New System.Data.DataColumn("IVIEEccCompF24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIEEccCompF24)
            dcIVIEAccVers = New System.Data.DataColumn("IVIEAccVers", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIEAccVers)
            dcIVIEImpDeb = New System.Data.DataColumn("IVIEImpDeb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIEImpDeb)
            dcIVIEImpCred = New System.Data.DataColumn("IVIEImpCred", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIEImpCred)
            dcIVIEIAccDov = New System.Data.DataColumn("IVIEIAccDov", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIEIAccDov)
            dcIVIEIAccVer = New System.Data.DataColumn("IVIEIAccVer", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIEIAccVer)
            dcIVIEIIAccDov = New System.Data.DataColumn("IVIEIIAccDov", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIEIIAccDov)
            dcIVIEIIAccVer = New System.Data.DataColumn("IVIEIIAccVer", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIVIEIIAccVer)
            dcNumModInsW = New System.Data.DataColumn("NumModInsW", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModInsW)
            dcForzaDati = New System.Data.DataColumn("ForzaDati", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcForzaDati.MaxLength = 1
            MyBase.Columns.Add(dcForzaDati)
            dcCriptoTotImpDov = New System.Data.DataColumn("CriptoTotImpDov", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCriptoTotImpDov)
            dcCriptoEccDicPrec = New System.Data.DataColumn("CriptoEccDicPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCriptoEccDicPrec)
            dcCriptoEccCompF24 = New System.Data.DataColumn("CriptoEccCompF24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCriptoEccCompF24)
            dcCriptoAccVers = New System.Data.DataColumn("CriptoAccVers", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCriptoAccVers)
            dcCriptoImpDeb = New System.Data.DataColumn("CriptoImpDeb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCriptoImpDeb)
            dcCriptoImpCred = New System.Data.DataColumn("CriptoImpCred", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCriptoImpCred)
            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_106", New System.Data.DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))

        End Sub 'InitClass
        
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
        
        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property
        
        Public ReadOnly Property IVAFETotImpDovColumn() As System.Data.DataColumn
            Get
                Return dcIVAFETotImpDov
            End Get
        End Property
        
        Public ReadOnly Property IVAFEEccDicPrecColumn() As System.Data.DataColumn
            Get
                Return dcIVAFEEccDicPrec
            End Get
        End Property
        
        Public ReadOnly Property IVAFEEccCompF24Column() As System.Data.DataColumn
            Get
                Return dcIVAFEEccCompF24
            End Get
        End Property
        
        Public ReadOnly Property IVAFEAccVersColumn() As System.Data.DataColumn
            Get
                Return dcIVAFEAccVers
            End Get
        End Property
        
        Public ReadOnly Property IVAFEImpDebColumn() As System.Data.DataColumn
            Get
                Return dcIVAFEImpDeb
            End Get
        End Property
        
        Public ReadOnly Property IVAFEImpCredColumn() As System.Data.DataColumn
            Get
                Return dcIVAFEImpCred
            End Get
        End Property
        
        Public ReadOnly Property IVAFEIAccDovColumn() As System.Data.DataColumn
            Get
                Return dcIVAFEIAccDov
            End Get
        End Property
        
        Public ReadOnly Property IVAFEIAccVerColumn() As System.Data.DataColumn
            Get
                Return dcIVAFEIAccVer
            End Get
        End Property
        
        Public ReadOnly Property IVAFEIIAccDovColumn() As System.Data.DataColumn
            Get
                Return dcIVAFEIIAccDov
            End Get
        End Property
        
        Public ReadOnly Property IVAFEIIAccVerColumn() As System.Data.DataColumn
            Get
                Return dcIVAFEIIAccVer
            End Get
        End Property
        
        Public ReadOnly Property IVIETotImpDovColumn() As System.Data.DataColumn
            Get
                Return dcIVIETotImpDov
            End Get
        End Property
        
        Public ReadOnly Property IVIEEccDicPrecColumn() As System.Data.DataColumn
            Get
                Return dcIVIEEccDicPrec
            End Get
        End Property
        
        Public ReadOnly Property IVIEEccCompF24Column() As System.Data.DataColumn
            Get
                Return dcIVIEEccCompF24
            End Get
        End Property
        
        Public ReadOnly Property IVIEAccVersColumn() As System.Data.DataColumn
            Get
                Return dcIVIEAccVers
            End Get
        End Property
        
        Public ReadOnly Property IVIEImpDebColumn() As System.Data.DataColumn
            Get
                Return dcIVIEImpDeb
            End Get
        End Property
        
        Public ReadOnly Property IVIEImpCredColumn() As System.Data.DataColumn
            Get
                Return dcIVIEImpCred
            End Get
        End Property
        
        Public ReadOnly Property IVIEIAccDovColumn() As System.Data.DataColumn
            Get
                Return dcIVIEIAccDov
            End Get
        End Property
        
        Public ReadOnly Property IVIEIAccVerColumn() As System.Data.DataColumn
            Get
                Return dcIVIEIAccVer
            End Get
        End Property
        
        Public ReadOnly Property IVIEIIAccDovColumn() As System.Data.DataColumn
            Get
                Return dcIVIEIIAccDov
            End Get
        End Property
        
        Public ReadOnly Property IVIEIIAccVerColumn() As System.Data.DataColumn
            Get
                Return dcIVIEIIAccVer
            End Get
        End Property
        
        Public ReadOnly Property NumModInsWColumn() As System.Data.DataColumn
            Get
                Return dcNumModInsW
            End Get
        End Property
        
        Public ReadOnly Property ForzaDatiColumn() As System.Data.DataColumn
            Get
                Return dcForzaDati
            End Get
        End Property
        
        Public ReadOnly Property CriptoTotImpDovColumn() As System.Data.DataColumn
            Get
                Return dcCriptoTotImpDov
            End Get
        End Property
        
        Public ReadOnly Property CriptoEccDicPrecColumn() As System.Data.DataColumn
            Get
                Return dcCriptoEccDicPrec
            End Get
        End Property
        
        Public ReadOnly Property CriptoEccCompF24Column() As System.Data.DataColumn
            Get
                Return dcCriptoEccCompF24
            End Get
        End Property
        
        Public ReadOnly Property CriptoAccVersColumn() As System.Data.DataColumn
            Get
                Return dcCriptoAccVers
            End Get
        End Property
        
        Public ReadOnly Property CriptoImpDebColumn() As System.Data.DataColumn
            Get
                Return dcCriptoImpDeb
            End Get
        End Property
        
        Public ReadOnly Property CriptoImpCredColumn() As System.Data.DataColumn
            Get
                Return dcCriptoImpCred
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
                Return MyBase.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_106Row
            Get
                Return CType(MyBase.Rows(index), _750_106Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_106DataTable = CType(MyBase.Clone, _750_106DataTable)
            cln.InitVars()
            Return cln
        End Function
        
        Public Function New_750_106Row() As _750_106Row
            Return CType(Me.NewRow, _750_106Row)
        End Function
        
        Public Sub Remove_750_106Row(ByVal row As _750_106Row)
            MyBase.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_106Row(ByVal row As _750_106Row)
            MyBase.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_106Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_106Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_106Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_106Row)
        End Function
        
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_106Row
        Inherits DataRowBase
        
        Private dt750_106 As _750_106DataTable
        
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            dt750_106 = CType(Me.Table, _750_106DataTable)
        End Sub

        
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_106.FLAGColumn), dt750_106.FLAGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.FLAGColumn), value, dt750_106.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_106.DatVarColumn), dt750_106.DatVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.DatVarColumn), value, dt750_106.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_106.OraVarColumn), dt750_106.OraVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.OraVarColumn), value, dt750_106.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_106.FlagEditColumn), dt750_106.FlagEditColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.FlagEditColumn), value, dt750_106.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_106.ChiavePadreColumn), dt750_106.ChiavePadreColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.ChiavePadreColumn), value, dt750_106.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_106.ChiaveCustomColumn), dt750_106.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.ChiaveCustomColumn), value, dt750_106.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads Property IVAFETotImpDov() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFETotImpDovColumn), dt750_106.IVAFETotImpDovColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVAFETotImpDovColumn), value, dt750_106.IVAFETotImpDovColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVAFETotImpDov(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFETotImpDovColumn), dt750_106.IVAFETotImpDovColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVAFEEccDicPrec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFEEccDicPrecColumn), dt750_106.IVAFEEccDicPrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVAFEEccDicPrecColumn), value, dt750_106.IVAFEEccDicPrecColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVAFEEccDicPrec(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFEEccDicPrecColumn), dt750_106.IVAFEEccDicPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVAFEEccCompF24() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFEEccCompF24Column), dt750_106.IVAFEEccCompF24Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVAFEEccCompF24Column), value, dt750_106.IVAFEEccCompF24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVAFEEccCompF24(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFEEccCompF24Column), dt750_106.IVAFEEccCompF24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVAFEAccVers() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFEAccVersColumn), dt750_106.IVAFEAccVersColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVAFEAccVersColumn), value, dt750_106.IVAFEAccVersColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVAFEAccVers(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFEAccVersColumn), dt750_106.IVAFEAccVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVAFEImpDeb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFEImpDebColumn), dt750_106.IVAFEImpDebColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVAFEImpDebColumn), value, dt750_106.IVAFEImpDebColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVAFEImpDeb(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFEImpDebColumn), dt750_106.IVAFEImpDebColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVAFEImpCred() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFEImpCredColumn), dt750_106.IVAFEImpCredColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVAFEImpCredColumn), value, dt750_106.IVAFEImpCredColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVAFEImpCred(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVAFEImpCredColumn), dt750_106.IVAFEImpCredColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVAFEIAccDov() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVAFEIAccDovColumn), dt750_106.IVAFEIAccDovColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVAFEIAccDovColumn), value, dt750_106.IVAFEIAccDovColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVAFEIAccDov(ByVal bolNegative As Boolean) As Decimal 
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVAFEIAccDovColumn), dt750_106.IVAFEIAccDovColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVAFEIAccVer() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVAFEIAccVerColumn), dt750_106.IVAFEIAccVerColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVAFEIAccVerColumn), value, dt750_106.IVAFEIAccVerColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVAFEIAccVer(ByVal bolNegative As Boolean) As Decimal 
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVAFEIAccVerColumn), dt750_106.IVAFEIAccVerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVAFEIIAccDov() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVAFEIIAccDovColumn), dt750_106.IVAFEIIAccDovColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVAFEIIAccDovColumn), value, dt750_106.IVAFEIIAccDovColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVAFEIIAccDov(ByVal bolNegative As Boolean) As Decimal 
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVAFEIIAccDovColumn), dt750_106.IVAFEIIAccDovColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVAFEIIAccVer() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVAFEIIAccVerColumn), dt750_106.IVAFEIIAccVerColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVAFEIIAccVerColumn), value, dt750_106.IVAFEIIAccVerColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVAFEIIAccVer(ByVal bolNegative As Boolean) As Decimal 
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVAFEIIAccVerColumn), dt750_106.IVAFEIIAccVerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVIETotImpDov() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIETotImpDovColumn), dt750_106.IVIETotImpDovColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVIETotImpDovColumn), value, dt750_106.IVIETotImpDovColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVIETotImpDov(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIETotImpDovColumn), dt750_106.IVIETotImpDovColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVIEEccDicPrec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIEEccDicPrecColumn), dt750_106.IVIEEccDicPrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVIEEccDicPrecColumn), value, dt750_106.IVIEEccDicPrecColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVIEEccDicPrec(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIEEccDicPrecColumn), dt750_106.IVIEEccDicPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVIEEccCompF24() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIEEccCompF24Column), dt750_106.IVIEEccCompF24Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVIEEccCompF24Column), value, dt750_106.IVIEEccCompF24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVIEEccCompF24(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIEEccCompF24Column), dt750_106.IVIEEccCompF24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVIEAccVers() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIEAccVersColumn), dt750_106.IVIEAccVersColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVIEAccVersColumn), value, dt750_106.IVIEAccVersColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVIEAccVers(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIEAccVersColumn), dt750_106.IVIEAccVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVIEImpDeb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIEImpDebColumn), dt750_106.IVIEImpDebColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVIEImpDebColumn), value, dt750_106.IVIEImpDebColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVIEImpDeb(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIEImpDebColumn), dt750_106.IVIEImpDebColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVIEImpCred() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIEImpCredColumn), dt750_106.IVIEImpCredColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVIEImpCredColumn), value, dt750_106.IVIEImpCredColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVIEImpCred(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.IVIEImpCredColumn), dt750_106.IVIEImpCredColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVIEIAccDov() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVIEIAccDovColumn), dt750_106.IVIEIAccDovColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVIEIAccDovColumn), value, dt750_106.IVIEIAccDovColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVIEIAccDov(ByVal bolNegative As Boolean) As Decimal 
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVIEIAccDovColumn), dt750_106.IVIEIAccDovColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVIEIAccVer() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVIEIAccVerColumn), dt750_106.IVIEIAccVerColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVIEIAccVerColumn), value, dt750_106.IVIEIAccVerColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVIEIAccVer(ByVal bolNegative As Boolean) As Decimal 
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVIEIAccVerColumn), dt750_106.IVIEIAccVerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVIEIIAccDov() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVIEIIAccDovColumn), dt750_106.IVIEIIAccDovColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVIEIIAccDovColumn), value, dt750_106.IVIEIIAccDovColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVIEIIAccDov(ByVal bolNegative As Boolean) As Decimal 
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVIEIIAccDovColumn), dt750_106.IVIEIIAccDovColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property IVIEIIAccVer() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVIEIIAccVerColumn), dt750_106.IVIEIIAccVerColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.IVIEIIAccVerColumn), value, dt750_106.IVIEIIAccVerColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property IVIEIIAccVer(ByVal bolNegative As Boolean) As Decimal 
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_106.IVIEIIAccVerColumn), dt750_106.IVIEIIAccVerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property NumModInsW() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_106.NumModInsWColumn), dt750_106.NumModInsWColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.NumModInsWColumn), value, dt750_106.NumModInsWColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads Property ForzaDati() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_106.ForzaDatiColumn), dt750_106.ForzaDatiColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.ForzaDatiColumn), value, dt750_106.ForzaDatiColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads Property CriptoTotImpDov() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoTotImpDovColumn), dt750_106.CriptoTotImpDovColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.CriptoTotImpDovColumn), value, dt750_106.CriptoTotImpDovColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CriptoTotImpDov(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoTotImpDovColumn), dt750_106.CriptoTotImpDovColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CriptoEccDicPrec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoEccDicPrecColumn), dt750_106.CriptoEccDicPrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.CriptoEccDicPrecColumn), value, dt750_106.CriptoEccDicPrecColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CriptoEccDicPrec(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoEccDicPrecColumn), dt750_106.CriptoEccDicPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CriptoEccCompF24() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoEccCompF24Column), dt750_106.CriptoEccCompF24Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.CriptoEccCompF24Column), value, dt750_106.CriptoEccCompF24Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CriptoEccCompF24(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoEccCompF24Column), dt750_106.CriptoEccCompF24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CriptoAccVers() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoAccVersColumn), dt750_106.CriptoAccVersColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.CriptoAccVersColumn), value, dt750_106.CriptoAccVersColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CriptoAccVers(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoAccVersColumn), dt750_106.CriptoAccVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CriptoImpDeb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoImpDebColumn), dt750_106.CriptoImpDebColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.CriptoImpDebColumn), value, dt750_106.CriptoImpDebColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CriptoImpDeb(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoImpDebColumn), dt750_106.CriptoImpDebColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CriptoImpCred() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoImpCredColumn), dt750_106.CriptoImpCredColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.CriptoImpCredColumn), value, dt750_106.CriptoImpCredColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CriptoImpCred(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_106.CriptoImpCredColumn), dt750_106.CriptoImpCredColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_106.Sys_NumArcColumn), dt750_106.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.Sys_NumArcColumn), value, dt750_106.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(dt750_106.Sys_IdentityColumn), dt750_106.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.Sys_IdentityColumn), value, dt750_106.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(dt750_106.Sys_NumDicColumn), dt750_106.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dt750_106.Sys_NumDicColumn), value, dt750_106.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
