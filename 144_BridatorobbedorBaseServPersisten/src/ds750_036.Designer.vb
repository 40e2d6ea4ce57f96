Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_036
    Inherits DataSetBase
    
    Private dt750_036 As _750_036DataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo,  context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)),  String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_036")) Is Nothing) Then
                Me.Tables.Add(New _750_036DataTable(ds.Tables("750_036")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
    End Sub
    
    Friend Sub InitVars()
        dt750_036 = CType(MyBase.Tables("750_036"),  _750_036DataTable)
        If (Not (dt750_036) Is Nothing) Then
            dt750_036.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        MyBase.DataSetName = "ds750_036"
        MyBase.EnforceConstraints = true
        dt750_036 = New _750_036DataTable
        MyBase.Tables.Add(dt750_036)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        For Each tb As DataTable In Me.Tables
            If (Equals(tb.GetType(), objtype)) Then
                Return tb
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_036() As _750_036DataTable
        Get
            Return Me.dt750_036
        End Get
    End Property
    
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_036 = CType(MyBase.Clone,  ds750_036)
        cln.InitVars
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_036DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        
        Private dcFLAG As DataColumn
        
        Private dcDatVar As DataColumn
        
        Private dcOraVar As DataColumn
        
        Private dcFlagEdit As DataColumn
        
        Private dcChiavePadre As DataColumn
        
        Private dcChiaveCustom As DataColumn
        
        Private dcTR_Calcolo As DataColumn
        
        Private dcStabOrg As DataColumn
        
        Private dcTR01_PluUni As DataColumn
        
        Private dcTR01_PluSos As DataColumn
        
        Private dcTR02_NumMod As DataColumn
        
        Private dcTR02_TotUni As DataColumn
        
        Private dcTR02_TotSos As DataColumn
        
        Private dcTR05_TotUni As DataColumn
        
        Private dcTR05_TotSos As DataColumn
        
        Private dcTR05DaRF As DataColumn
        
        Private dcTR05DaRG As DataColumn
        
        Private dcTR05DaRH As DataColumn
        
        Private dcTR05DaRJ As DataColumn
        
        Private dcTR11_NumMod As DataColumn
        
        Private dcSys_NumArc As DataColumn
        
        Private dcSys_Identity As DataColumn
        
        Private dcSys_NumDic As DataColumn
        
        Friend Sub New
            MyBase.New("750_036")
            Me.InitClass
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As DataTable)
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
            dcTR_Calcolo = MyBase.Columns("TR_Calcolo")
            dcStabOrg = MyBase.Columns("StabOrg")
            dcTR01_PluUni = MyBase.Columns("TR01_PluUni")
            dcTR01_PluSos = MyBase.Columns("TR01_PluSos")
            dcTR02_NumMod = MyBase.Columns("TR02_NumMod")
            dcTR02_TotUni = MyBase.Columns("TR02_TotUni")
            dcTR02_TotSos = MyBase.Columns("TR02_TotSos")
            dcTR05_TotUni = MyBase.Columns("TR05_TotUni")
            dcTR05_TotSos = MyBase.Columns("TR05_TotSos")
            dcTR05DaRF = MyBase.Columns("TR05DaRF")
            dcTR05DaRG = MyBase.Columns("TR05DaRG")
            dcTR05DaRH = MyBase.Columns("TR05DaRH")
            dcTR05DaRJ = MyBase.Columns("TR05DaRJ")
            dcTR11_NumMod = MyBase.Columns("TR11_NumMod")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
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
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            dcTR_Calcolo = New DataColumn("TR_Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR_Calcolo)
            dcStabOrg = New DataColumn("StabOrg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcStabOrg.MaxLength = 1
            MyBase.Columns.Add(dcStabOrg)
            dcTR01_PluUni = New DataColumn("TR01_PluUni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR01_PluUni)
            dcTR01_PluSos = New DataColumn("TR01_PluSos", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR01_PluSos)
            dcTR02_NumMod = New DataColumn("TR02_NumMod", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR02_NumMod)
            dcTR02_TotUni = New DataColumn("TR02_TotUni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR02_TotUni)
            dcTR02_TotSos = New DataColumn("TR02_TotSos", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR02_TotSos)
            dcTR05_TotUni = New DataColumn("TR05_TotUni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR05_TotUni)
            dcTR05_TotSos = New DataColumn("TR05_TotSos", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR05_TotSos)
            dcTR05DaRF = New DataColumn("TR05DaRF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR05DaRF)
            dcTR05DaRG = New DataColumn("TR05DaRG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR05DaRG)
            dcTR05DaRH = New DataColumn("TR05DaRH", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR05DaRH)
            dcTR05DaRJ = New DataColumn("TR05DaRJ", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR05DaRJ)
            dcTR11_NumMod = New DataColumn("TR11_NumMod", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTR11_NumMod)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
            Me.Constraints.Add(New UniqueConstraint("Uqc750_036", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, true))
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
        
        Public ReadOnly Property TR_CalcoloColumn() As DataColumn
            Get
                Return dcTR_Calcolo
            End Get
        End Property
        
        Public ReadOnly Property StabOrgColumn() As DataColumn
            Get
                Return dcStabOrg
            End Get
        End Property
        
        Public ReadOnly Property TR01_PluUniColumn() As DataColumn
            Get
                Return dcTR01_PluUni
            End Get
        End Property
        
        Public ReadOnly Property TR01_PluSosColumn() As DataColumn
            Get
                Return dcTR01_PluSos
            End Get
        End Property
        
        Public ReadOnly Property TR02_NumModColumn() As DataColumn
            Get
                Return dcTR02_NumMod
            End Get
        End Property
        
        Public ReadOnly Property TR02_TotUniColumn() As DataColumn
            Get
                Return dcTR02_TotUni
            End Get
        End Property
        
        Public ReadOnly Property TR02_TotSosColumn() As DataColumn
            Get
                Return dcTR02_TotSos
            End Get
        End Property
        
        Public ReadOnly Property TR05_TotUniColumn() As DataColumn
            Get
                Return dcTR05_TotUni
            End Get
        End Property
        
        Public ReadOnly Property TR05_TotSosColumn() As DataColumn
            Get
                Return dcTR05_TotSos
            End Get
        End Property
        
        Public ReadOnly Property TR05DaRFColumn() As DataColumn
            Get
                Return dcTR05DaRF
            End Get
        End Property
        
        Public ReadOnly Property TR05DaRGColumn() As DataColumn
            Get
                Return dcTR05DaRG
            End Get
        End Property
        
        Public ReadOnly Property TR05DaRHColumn() As DataColumn
            Get
                Return dcTR05DaRH
            End Get
        End Property
        
        Public ReadOnly Property TR05DaRJColumn() As DataColumn
            Get
                Return dcTR05DaRJ
            End Get
        End Property
        
        Public ReadOnly Property TR11_NumModColumn() As DataColumn
            Get
                Return dcTR11_NumMod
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
                Return MyBase.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_036Row
            Get
                Return CType(MyBase.Rows(index),  _750_036Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_036DataTable = CType(MyBase.Clone,  _750_036DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_036Row() As _750_036Row
            Return CType(MyBase.NewRow,  _750_036Row)
        End Function
        
        Public Sub Remove_750_036Row(ByVal row As _750_036Row)
            MyBase.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_036Row(ByVal row As _750_036Row)
            MyBase.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_036Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_036Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String,  ByVal ChiaveCustom As String,  ByVal Sys_NumArc As String) As _750_036Row 
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),  _750_036Row)
        End Function
        
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_036Row
        Inherits DataRowBase
        
        Private dt750_036 As _750_036DataTable
        
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_036 = CType(Me.Table,  _750_036DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_036.FLAGColumn), Me.dt750_036.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.String)(MyBase.Item(Me.dt750_036.FLAGColumn), value, Me.dt750_036.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_036.DatVarColumn), Me.dt750_036.DatVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.String)(MyBase.Item(Me.dt750_036.DatVarColumn), value, Me.dt750_036.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_036.OraVarColumn), Me.dt750_036.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.String)(MyBase.Item(Me.dt750_036.OraVarColumn), value, Me.dt750_036.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_036.FlagEditColumn), Me.dt750_036.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.String)(MyBase.Item(Me.dt750_036.FlagEditColumn), value, Me.dt750_036.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_036.ChiavePadreColumn), Me.dt750_036.ChiavePadreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.String)(MyBase.Item(Me.dt750_036.ChiavePadreColumn), value, Me.dt750_036.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_036.ChiaveCustomColumn), Me.dt750_036.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.String)(MyBase.Item(Me.dt750_036.ChiaveCustomColumn), value, Me.dt750_036.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property TR_Calcolo() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dt750_036.TR_CalcoloColumn), Me.dt750_036.TR_CalcoloColumn.ColumnName)
            End Get
            Set
                If Not ("0|1".Contains(value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TR_Calcolo della tabella 750_036", value.ToString()))
                    Exit Property
                Else
                    Me.SetField(Of System.Int16)(MyBase.Item(Me.dt750_036.TR_CalcoloColumn), value, Me.dt750_036.TR_CalcoloColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property StabOrg() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_036.StabOrgColumn), Me.dt750_036.StabOrgColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.String)(MyBase.Item(Me.dt750_036.StabOrgColumn), value, Me.dt750_036.StabOrgColumn.ColumnName)
            End Set
        End Property
        
        Public Property TR01_PluUni() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR01_PluUniColumn), Me.dt750_036.TR01_PluUniColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of System.Int64)(MyBase.Item(Me.dt750_036.TR01_PluUniColumn), value, Me.dt750_036.TR01_PluUniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TR01_PluUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR01_PluUniColumn), Me.dt750_036.TR01_PluUniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TR01_PluSos() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR01_PluSosColumn), Me.dt750_036.TR01_PluSosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of System.Int64)(MyBase.Item(Me.dt750_036.TR01_PluSosColumn), value, Me.dt750_036.TR01_PluSosColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TR01_PluSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR01_PluSosColumn), Me.dt750_036.TR01_PluSosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TR02_NumMod() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dt750_036.TR02_NumModColumn), Me.dt750_036.TR02_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.Int16)(MyBase.Item(Me.dt750_036.TR02_NumModColumn), value, Me.dt750_036.TR02_NumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property TR02_TotUni() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR02_TotUniColumn), Me.dt750_036.TR02_TotUniColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of System.Int64)(MyBase.Item(Me.dt750_036.TR02_TotUniColumn), value, Me.dt750_036.TR02_TotUniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TR02_TotUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR02_TotUniColumn), Me.dt750_036.TR02_TotUniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TR02_TotSos() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR02_TotSosColumn), Me.dt750_036.TR02_TotSosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of System.Int64)(MyBase.Item(Me.dt750_036.TR02_TotSosColumn), value, Me.dt750_036.TR02_TotSosColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TR02_TotSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR02_TotSosColumn), Me.dt750_036.TR02_TotSosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TR05_TotUni() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05_TotUniColumn), Me.dt750_036.TR05_TotUniColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of System.Int64)(MyBase.Item(Me.dt750_036.TR05_TotUniColumn), value, Me.dt750_036.TR05_TotUniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TR05_TotUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05_TotUniColumn), Me.dt750_036.TR05_TotUniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TR05_TotSos() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05_TotSosColumn), Me.dt750_036.TR05_TotSosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of System.Int64)(MyBase.Item(Me.dt750_036.TR05_TotSosColumn), value, Me.dt750_036.TR05_TotSosColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TR05_TotSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05_TotSosColumn), Me.dt750_036.TR05_TotSosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TR05DaRF() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05DaRFColumn), Me.dt750_036.TR05DaRFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of System.Int64)(MyBase.Item(Me.dt750_036.TR05DaRFColumn), value, Me.dt750_036.TR05DaRFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TR05DaRF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05DaRFColumn), Me.dt750_036.TR05DaRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TR05DaRG() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05DaRGColumn), Me.dt750_036.TR05DaRGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of System.Int64)(MyBase.Item(Me.dt750_036.TR05DaRGColumn), value, Me.dt750_036.TR05DaRGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TR05DaRG(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05DaRGColumn), Me.dt750_036.TR05DaRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TR05DaRH() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05DaRHColumn), Me.dt750_036.TR05DaRHColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of System.Int64)(MyBase.Item(Me.dt750_036.TR05DaRHColumn), value, Me.dt750_036.TR05DaRHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TR05DaRH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05DaRHColumn), Me.dt750_036.TR05DaRHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TR05DaRJ() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05DaRJColumn), Me.dt750_036.TR05DaRJColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of System.Int64)(MyBase.Item(Me.dt750_036.TR05DaRJColumn), value, Me.dt750_036.TR05DaRJColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TR05DaRJ(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_036.TR05DaRJColumn), Me.dt750_036.TR05DaRJColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TR11_NumMod() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dt750_036.TR11_NumModColumn), Me.dt750_036.TR11_NumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.Int16)(MyBase.Item(Me.dt750_036.TR11_NumModColumn), value, Me.dt750_036.TR11_NumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_036.Sys_NumArcColumn), Me.dt750_036.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.String)(MyBase.Item(Me.dt750_036.Sys_NumArcColumn), value, Me.dt750_036.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(MyBase.Item(Me.dt750_036.Sys_IdentityColumn), Me.dt750_036.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.Int32)(MyBase.Item(Me.dt750_036.Sys_IdentityColumn), value, Me.dt750_036.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(MyBase.Item(Me.dt750_036.Sys_NumDicColumn), Me.dt750_036.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of System.Int32)(MyBase.Item(Me.dt750_036.Sys_NumDicColumn), value, Me.dt750_036.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
