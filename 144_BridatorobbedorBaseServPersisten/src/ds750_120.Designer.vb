Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_120
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Private dt750_120 As _750_120DataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_120")) Is Nothing) Then
                Me.Tables.Add(New _750_120DataTable(ds.Tables("750_120")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
    End Sub
    
    Friend Sub InitVars()
        Me.dt750_120 = CType(MyBase.Tables("750_120"),_750_120DataTable)
        If (Not (Me.dt750_120) Is Nothing) Then
            Me.dt750_120.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_120"
        Me.EnforceConstraints = true
        Me.dt750_120 = New _750_120DataTable()
        MyBase.Tables.Add(Me.dt750_120)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As Global.System.Type) As Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim dt As Global.System.Data.DataTable
        For Each dt In Me.Tables
            If Global.System.Object.Equals(dt.GetType(), objtype) Then
                Return CType(dt,Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_120() As _750_120DataTable
        Get
            Return Me.dt750_120
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ds750_120 = CType(MyBase.Clone,ds750_120)
        cln.InitVars
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_120DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadreDic As Global.System.Data.DataColumn
        
        Private dcChiavePadreCustom As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcCalc_T As Global.System.Data.DataColumn
        
        Private dcValAtt As Global.System.Data.DataColumn
        
        Private dcImpDov As Global.System.Data.DataColumn
        
        Private dcRatez As Global.System.Data.DataColumn
        
        Private dcVersCum As Global.System.Data.DataColumn
        
        Private dcRataI As Global.System.Data.DataColumn
        
        Private dcRataII As Global.System.Data.DataColumn
        
        Private dcRataIIInt As Global.System.Data.DataColumn
        
        Private dcRataIITot As Global.System.Data.DataColumn
        
        Private dcRataIII As Global.System.Data.DataColumn
        
        Private dcRataIIIInt As Global.System.Data.DataColumn
        
        Private dcRataIIITot As Global.System.Data.DataColumn
        
        Private dcVersRataI As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("750_120")
            Me.InitClass
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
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
            Me.dcCalc_T = MyBase.Columns("Calc_T")
            Me.dcValAtt = MyBase.Columns("ValAtt")
            Me.dcImpDov = MyBase.Columns("ImpDov")
            Me.dcRatez = MyBase.Columns("Ratez")
            Me.dcVersCum = MyBase.Columns("VersCum")
            Me.dcRataI = MyBase.Columns("RataI")
            Me.dcRataII = MyBase.Columns("RataII")
            Me.dcRataIIInt = MyBase.Columns("RataIIInt")
            Me.dcRataIITot = MyBase.Columns("RataIITot")
            Me.dcRataIII = MyBase.Columns("RataIII")
            Me.dcRataIIIInt = MyBase.Columns("RataIIIInt")
            Me.dcRataIIITot = MyBase.Columns("RataIIITot")
            Me.dcVersRataI = MyBase.Columns("VersRataI")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
        Private Sub InitClass()
            Me.dcFLAG = New Global.System.Data.DataColumn("FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New Global.System.Data.DataColumn("DatVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New Global.System.Data.DataColumn("OraVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New Global.System.Data.DataColumn("FlagEdit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New Global.System.Data.DataColumn("ChiavePadreDic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New Global.System.Data.DataColumn("ChiavePadreCustom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New Global.System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcCalc_T = New Global.System.Data.DataColumn("Calc_T", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalc_T)
            Me.dcValAtt = New Global.System.Data.DataColumn("ValAtt", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcValAtt)
            Me.dcImpDov = New Global.System.Data.DataColumn("ImpDov", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpDov)
            Me.dcRatez = New Global.System.Data.DataColumn("Ratez", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcRatez.MaxLength = 1
            MyBase.Columns.Add(Me.dcRatez)
            Me.dcVersCum = New Global.System.Data.DataColumn("VersCum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcVersCum.MaxLength = 1
            MyBase.Columns.Add(Me.dcVersCum)
            Me.dcRataI = New Global.System.Data.DataColumn("RataI", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataI)
            Me.dcRataII = New Global.System.Data.DataColumn("RataII", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataII)
            Me.dcRataIIInt = New Global.System.Data.DataColumn("RataIIInt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataIIInt)
            Me.dcRataIITot = New Global.System.Data.DataColumn("RataIITot", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataIITot)
            Me.dcRataIII = New Global.System.Data.DataColumn("RataIII", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataIII)
            Me.dcRataIIIInt = New Global.System.Data.DataColumn("RataIIIInt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataIIIInt)
            Me.dcRataIIITot = New Global.System.Data.DataColumn("RataIIITot", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataIIITot)
            Me.dcVersRataI = New Global.System.Data.DataColumn("VersRataI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcVersRataI.MaxLength = 1
            MyBase.Columns.Add(Me.dcVersRataI)
            Me.dcSys_NumArc = New Global.System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New Global.System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New Global.System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = false
            MyBase.Columns.Add(Me.dcSys_NumDic)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Uqc750_120", New Global.System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, true))
        End Sub
        
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        Public ReadOnly Property Calc_TColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_T
            End Get
        End Property
        
        Public ReadOnly Property ValAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcValAtt
            End Get
        End Property
        
        Public ReadOnly Property ImpDovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpDov
            End Get
        End Property
        
        Public ReadOnly Property RatezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRatez
            End Get
        End Property
        
        Public ReadOnly Property VersCumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersCum
            End Get
        End Property
        
        Public ReadOnly Property RataIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRataI
            End Get
        End Property
        
        Public ReadOnly Property RataIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRataII
            End Get
        End Property
        
        Public ReadOnly Property RataIIIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRataIIInt
            End Get
        End Property
        
        Public ReadOnly Property RataIITotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRataIITot
            End Get
        End Property
        
        Public ReadOnly Property RataIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRataIII
            End Get
        End Property
        
        Public ReadOnly Property RataIIIIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRataIIIInt
            End Get
        End Property
        
        Public ReadOnly Property RataIIITotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRataIIITot
            End Get
        End Property
        
        Public ReadOnly Property VersRataIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersRataI
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_120Row
            Get
                Return CType(Me.Rows(index),_750_120Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_120DataTable = CType(MyBase.Clone,_750_120DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_120Row() As _750_120Row
            Return CType(Me.NewRow,_750_120Row)
        End Function
        
        Public Sub Remove_750_120Row(ByVal row As _750_120Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_120Row(ByVal row As _750_120Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_120Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_120Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_120Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}),_750_120Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_120Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_120 As _750_120DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_120 = CType(Me.Table,_750_120DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.FLAGColumn), Me.dt750_120.FLAGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.FLAGColumn), value, Me.dt750_120.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.DatVarColumn), Me.dt750_120.DatVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.DatVarColumn), value, Me.dt750_120.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.OraVarColumn), Me.dt750_120.OraVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.OraVarColumn), value, Me.dt750_120.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.FlagEditColumn), Me.dt750_120.FlagEditColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.FlagEditColumn), value, Me.dt750_120.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadreDic() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.ChiavePadreDicColumn), Me.dt750_120.ChiavePadreDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.ChiavePadreDicColumn), value, Me.dt750_120.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadreCustom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.ChiavePadreCustomColumn), Me.dt750_120.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.ChiavePadreCustomColumn), value, Me.dt750_120.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.ChiaveCustomColumn), Me.dt750_120.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.ChiaveCustomColumn), value, Me.dt750_120.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property Calc_T() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_120.Calc_TColumn), Me.dt750_120.Calc_TColumn.ColumnName)
            End Get
            Set
                If "0|1".Contains(value.ToString) = False Then
                   MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_T della tabella 750_120", value.ToString))
                   Exit Property
                End If
                MyBase.SetField(Me(Me.dt750_120.Calc_TColumn), value, Me.dt750_120.Calc_TColumn.ColumnName)
            End Set
        End Property
        
        Public Property ValAtt() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_120.ValAttColumn), Me.dt750_120.ValAttColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.ValAttColumn), value, Me.dt750_120.ValAttColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_120.ValAttColumn), Me.dt750_120.ValAttColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpDov() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_120.ImpDovColumn), Me.dt750_120.ImpDovColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.ImpDovColumn), value, Me.dt750_120.ImpDovColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDov(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_120.ImpDovColumn), Me.dt750_120.ImpDovColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Ratez() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.RatezColumn), Me.dt750_120.RatezColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.RatezColumn), value, Me.dt750_120.RatezColumn.ColumnName)
            End Set
        End Property
        
        Public Property VersCum() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.VersCumColumn), Me.dt750_120.VersCumColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.VersCumColumn), value, Me.dt750_120.VersCumColumn.ColumnName)
            End Set
        End Property
        
        Public Property RataI() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIColumn), Me.dt750_120.RataIColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.RataIColumn), value, Me.dt750_120.RataIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIColumn), Me.dt750_120.RataIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataII() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIIColumn), Me.dt750_120.RataIIColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.RataIIColumn), value, Me.dt750_120.RataIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIIColumn), Me.dt750_120.RataIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIInt() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIIIntColumn), Me.dt750_120.RataIIIntColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.RataIIIntColumn), value, Me.dt750_120.RataIIIntColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIInt(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIIIntColumn), Me.dt750_120.RataIIIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIITot() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIITotColumn), Me.dt750_120.RataIITotColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.RataIITotColumn), value, Me.dt750_120.RataIITotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIITot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIITotColumn), Me.dt750_120.RataIITotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIII() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIIIColumn), Me.dt750_120.RataIIIColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.RataIIIColumn), value, Me.dt750_120.RataIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIIIColumn), Me.dt750_120.RataIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIIInt() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIIIIntColumn), Me.dt750_120.RataIIIIntColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.RataIIIIntColumn), value, Me.dt750_120.RataIIIIntColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIIInt(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIIIIntColumn), Me.dt750_120.RataIIIIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIITot() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIIITotColumn), Me.dt750_120.RataIIITotColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.RataIIITotColumn), value, Me.dt750_120.RataIIITotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIITot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_120.RataIIITotColumn), Me.dt750_120.RataIIITotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VersRataI() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.VersRataIColumn), Me.dt750_120.VersRataIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.VersRataIColumn), value, Me.dt750_120.VersRataIColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_120.Sys_NumArcColumn), Me.dt750_120.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.Sys_NumArcColumn), value, Me.dt750_120.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_120.Sys_IdentityColumn), Me.dt750_120.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.Sys_IdentityColumn), value, Me.dt750_120.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_120.Sys_NumDicColumn), Me.dt750_120.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_120.Sys_NumDicColumn), value, Me.dt750_120.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
