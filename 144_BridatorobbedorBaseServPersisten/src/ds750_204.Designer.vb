Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Collections
Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_204
    Inherits DataSetBase
    
    Private dt750_204 As _750_204DataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet
            Dim schemaReader As XmlTextReader = New XmlTextReader(New IO.StringReader(strSchema))
            schemaReader.DtdProcessing = DtdProcessing.Prohibit
            schemaReader.XmlResolver = Nothing
            ds.ReadXmlSchema(schemaReader)
            If (Not (ds.Tables("750_204")) Is Nothing) Then
                MyBase.Tables.Add(New _750_204DataTable(ds.Tables("750_204")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
    End Sub
    
    Friend Sub InitVars()
        Me.dt750_204 = CType(MyBase.Tables("750_204"),_750_204DataTable)
        If (Not (Me.dt750_204) Is Nothing) Then
            Me.dt750_204.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_204"
        Me.EnforceConstraints = true
        Me.dt750_204 = New _750_204DataTable()
        MyBase.Tables.Add(Me.dt750_204)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Overloads Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim table As DataTable
        For Each table In Me.Tables
            If Object.Equals(table.GetType(), objtype) Then
                Return CType(table, DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_204() As _750_204DataTable
        Get
            Return Me.dt750_204
        End Get
    End Property
    
    Public Overrides Function [Clone]() As DataSet
        Dim cln As ds750_204 = CType(MyBase.Clone,ds750_204)
        cln.InitVars
        Return cln
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_204DataTable
        Inherits DataTableBase
        Implements IEnumerable
        
        Private dcFLAG As DataColumn
        
        Private dcDatVar As DataColumn
        
        Private dcOraVar As DataColumn
        
        Private dcFlagEdit As DataColumn
        
        Private dcChiavePadreDic As DataColumn
        
        Private dcChiavePadreCustom As DataColumn
        
        Private dcChiaveCustom As DataColumn
        
        Private dcChiaveMov As DataColumn
        
        Private dcCalcolo As DataColumn
        
        Private dcValPart As DataColumn
        
        Private dcImposta As DataColumn
        
        Private dcRate As DataColumn
        
        Private dcVers As DataColumn
        
        Private dcRata As DataColumn
        
        Private dcRataII As DataColumn
        
        Private dcRataIIInt As DataColumn
        
        Private dcRataIITot As DataColumn
        
        Private dcRataIII As DataColumn
        
        Private dcRataIIIInt As DataColumn
        
        Private dcRataIIITot As DataColumn
        
        Private dcAli As DataColumn
        
        Private dcSys_NumArc As DataColumn
        
        Private dcSys_Identity As DataColumn
        
        Private dcSys_NumDic As DataColumn
        
        Friend Sub New()
            MyBase.New("750_204")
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
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcCalcolo = MyBase.Columns("Calcolo")
            Me.dcValPart = MyBase.Columns("ValPart")
            Me.dcImposta = MyBase.Columns("Imposta")
            Me.dcRate = MyBase.Columns("Rate")
            Me.dcVers = MyBase.Columns("Vers")
            Me.dcRata = MyBase.Columns("Rata")
            Me.dcRataII = MyBase.Columns("RataII")
            Me.dcRataIIInt = MyBase.Columns("RataIIInt")
            Me.dcRataIITot = MyBase.Columns("RataIITot")
            Me.dcRataIII = MyBase.Columns("RataIII")
            Me.dcRataIIIInt = MyBase.Columns("RataIIIInt")
            Me.dcRataIIITot = MyBase.Columns("RataIIITot")
            Me.dcAli = MyBase.Columns("Ali")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
            Me.dcChiaveMov.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveMov)
            Me.dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcolo)
            Me.dcValPart = New DataColumn("ValPart", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcValPart)
            Me.dcImposta = New DataColumn("Imposta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImposta)
            Me.dcRate = New DataColumn("Rate", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcRate.MaxLength = 1
            MyBase.Columns.Add(Me.dcRate)
            Me.dcVers = New DataColumn("Vers", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVers.MaxLength = 1
            MyBase.Columns.Add(Me.dcVers)
            Me.dcRata = New DataColumn("Rata", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRata)
            Me.dcRataII = New DataColumn("RataII", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataII)
            Me.dcRataIIInt = New DataColumn("RataIIInt", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataIIInt)
            Me.dcRataIITot = New DataColumn("RataIITot", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataIITot)
            Me.dcRataIII = New DataColumn("RataIII", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataIII)
            Me.dcRataIIIInt = New DataColumn("RataIIIInt", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataIIIInt)
            Me.dcRataIIITot = New DataColumn("RataIIITot", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRataIIITot)
            Me.dcAli = New DataColumn("Ali", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAli)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = false
            MyBase.Columns.Add(Me.dcSys_NumDic)
            Me.Constraints.Add(New UniqueConstraint("Uqc750_204", New DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcChiaveMov, Me.dcSys_NumArc}, true))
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
        
        Public ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property
        
        Public ReadOnly Property CalcoloColumn() As DataColumn
            Get
                Return Me.dcCalcolo
            End Get
        End Property
        
        Public ReadOnly Property ValPartColumn() As DataColumn
            Get
                Return Me.dcValPart
            End Get
        End Property
        
        Public ReadOnly Property ImpostaColumn() As DataColumn
            Get
                Return Me.dcImposta
            End Get
        End Property
        
        Public ReadOnly Property RateColumn() As DataColumn
            Get
                Return Me.dcRate
            End Get
        End Property
        
        Public ReadOnly Property VersColumn() As DataColumn
            Get
                Return Me.dcVers
            End Get
        End Property
        
        Public ReadOnly Property RataColumn() As DataColumn
            Get
                Return Me.dcRata
            End Get
        End Property
        
        Public ReadOnly Property RataIIColumn() As DataColumn
            Get
                Return Me.dcRataII
            End Get
        End Property
        
        Public ReadOnly Property RataIIIntColumn() As DataColumn
            Get
                Return Me.dcRataIIInt
            End Get
        End Property
        
        Public ReadOnly Property RataIITotColumn() As DataColumn
            Get
                Return Me.dcRataIITot
            End Get
        End Property
        
        Public ReadOnly Property RataIIIColumn() As DataColumn
            Get
                Return Me.dcRataIII
            End Get
        End Property
        
        Public ReadOnly Property RataIIIIntColumn() As DataColumn
            Get
                Return Me.dcRataIIIInt
            End Get
        End Property
        
        Public ReadOnly Property RataIIITotColumn() As DataColumn
            Get
                Return Me.dcRataIIITot
            End Get
        End Property
        
        Public ReadOnly Property AliColumn() As DataColumn
            Get
                Return Me.dcAli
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
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_204Row
            Get
                Return CType(Me.Rows(index),_750_204Row)
            End Get
        End Property
        
        Public Overrides Function [Clone]() As DataTable
            Dim cln As _750_204DataTable = CType(MyBase.Clone,_750_204DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_204Row() As _750_204Row
            Return CType(Me.NewRow,_750_204Row)
        End Function
        
        Public Sub Remove_750_204Row(ByVal row As _750_204Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_204Row(ByVal row As _750_204Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_204Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_204Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_204Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}),_750_204Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_204Row
        Inherits DataRowBase
        
        Private dt750_204 As _750_204DataTable
        
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_204 = CType(Me.Table,_750_204DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.FLAGColumn), Me.dt750_204.FLAGColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.FLAGColumn), value, Me.dt750_204.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.DatVarColumn), Me.dt750_204.DatVarColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.DatVarColumn), value, Me.dt750_204.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.OraVarColumn), Me.dt750_204.OraVarColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.OraVarColumn), value, Me.dt750_204.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.FlagEditColumn), Me.dt750_204.FlagEditColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.FlagEditColumn), value, Me.dt750_204.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadreDic() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.ChiavePadreDicColumn), Me.dt750_204.ChiavePadreDicColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.ChiavePadreDicColumn), value, Me.dt750_204.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadreCustom() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.ChiavePadreCustomColumn), Me.dt750_204.ChiavePadreCustomColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.ChiavePadreCustomColumn), value, Me.dt750_204.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.ChiaveCustomColumn), Me.dt750_204.ChiaveCustomColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.ChiaveCustomColumn), value, Me.dt750_204.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveMov() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.ChiaveMovColumn), Me.dt750_204.ChiaveMovColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.ChiaveMovColumn), value, Me.dt750_204.ChiaveMovColumn.ColumnName)
            End Set
        End Property
        
        Public Property Calcolo() As Short
            Get
                Dim retVal As Short = Me.GetFieldShort(Me(Me.dt750_204.CalcoloColumn), Me.dt750_204.CalcoloColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.CalcoloColumn), value, Me.dt750_204.CalcoloColumn.ColumnName)
            End Set
        End Property
        
        Public Property ValPart() As Long
            Get
                Dim retVal As Long = Me.GetFieldlong(Me(Me.dt750_204.ValPartColumn), Me.dt750_204.ValPartColumn.ColumnName, False)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.ValPartColumn), value, Me.dt750_204.ValPartColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValPart(ByVal bolNegative As Boolean) As Long
            Get
                Dim retVal As Long = Me.GetFieldlong(Me(Me.dt750_204.ValPartColumn), Me.dt750_204.ValPartColumn.ColumnName, bolNegative)
                Return retVal
            End Get
        End Property
        
        Public Property Imposta() As Long
            Get
                Dim retVal As Long = Me.GetFieldlong(Me(Me.dt750_204.ImpostaColumn), Me.dt750_204.ImpostaColumn.ColumnName, False)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.ImpostaColumn), value, Me.dt750_204.ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim retVal As Long = Me.GetFieldlong(Me(Me.dt750_204.ImpostaColumn), Me.dt750_204.ImpostaColumn.ColumnName, bolNegative)
                Return retVal
            End Get
        End Property
        
        Public Property Rate() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.RateColumn), Me.dt750_204.RateColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.RateColumn), value, Me.dt750_204.RateColumn.ColumnName)
            End Set
        End Property
        
        Public Property Vers() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.VersColumn), Me.dt750_204.VersColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.VersColumn), value, Me.dt750_204.VersColumn.ColumnName)
            End Set
        End Property
        
        Public Property Rata() As Long
            Get
                Dim retVal As Long = Me.GetFieldlong(Me(Me.dt750_204.RataColumn), Me.dt750_204.RataColumn.ColumnName, False)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.RataColumn), value, Me.dt750_204.RataColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Rata(ByVal bolNegative As Boolean) As Long
            Get
                Dim retVal As Long = Me.GetFieldlong(Me(Me.dt750_204.RataColumn), Me.dt750_204.RataColumn.ColumnName, bolNegative)
                Return retVal
            End Get
        End Property
        
        Public Property RataII() As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIIColumn), Me.dt750_204.RataIIColumn.ColumnName, False)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.RataIIColumn), value, Me.dt750_204.RataIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataII(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIIColumn), Me.dt750_204.RataIIColumn.ColumnName, bolNegative)
                Return retVal
            End Get
        End Property
        
        Public Property RataIIInt() As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIIIntColumn), Me.dt750_204.RataIIIntColumn.ColumnName, False)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.RataIIIntColumn), value, Me.dt750_204.RataIIIntColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIInt(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIIIntColumn), Me.dt750_204.RataIIIntColumn.ColumnName, bolNegative)
                Return retVal
            End Get
        End Property
        
        Public Property RataIITot() As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIITotColumn), Me.dt750_204.RataIITotColumn.ColumnName, False)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.RataIITotColumn), value, Me.dt750_204.RataIITotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIITot(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIITotColumn), Me.dt750_204.RataIITotColumn.ColumnName, bolNegative)
                Return retVal
            End Get
        End Property
        
        Public Property RataIII() As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIIIColumn), Me.dt750_204.RataIIIColumn.ColumnName, False)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.RataIIIColumn), value, Me.dt750_204.RataIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIII(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIIIColumn), Me.dt750_204.RataIIIColumn.ColumnName, bolNegative)
                Return retVal
            End Get
        End Property
        
        Public Property RataIIIInt() As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIIIIntColumn), Me.dt750_204.RataIIIIntColumn.ColumnName, False)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.RataIIIIntColumn), value, Me.dt750_204.RataIIIIntColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIIInt(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIIIIntColumn), Me.dt750_204.RataIIIIntColumn.ColumnName, bolNegative)
                Return retVal
            End Get
        End Property
        
        Public Property RataIIITot() As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIIITotColumn), Me.dt750_204.RataIIITotColumn.ColumnName, False)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.RataIIITotColumn), value, Me.dt750_204.RataIIITotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIITot(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim retVal As Decimal = Me.GetFieldDec(Me(Me.dt750_204.RataIIITotColumn), Me.dt750_204.RataIIITotColumn.ColumnName, bolNegative)
                Return retVal
            End Get
        End Property
        
        Public Property Ali() As Short
            Get
                Dim retVal As Short = Me.GetFieldShort(Me(Me.dt750_204.AliColumn), Me.dt750_204.AliColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.AliColumn), value, Me.dt750_204.AliColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Dim retVal As String = Me.GetFieldString(Me(Me.dt750_204.Sys_NumArcColumn), Me.dt750_204.Sys_NumArcColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.Sys_NumArcColumn), value, Me.dt750_204.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Dim retVal As Integer = Me.GetFieldInt(Me(Me.dt750_204.Sys_IdentityColumn), Me.dt750_204.Sys_IdentityColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.Sys_IdentityColumn), value, Me.dt750_204.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Dim retVal As Integer = Me.GetFieldInt(Me(Me.dt750_204.Sys_NumDicColumn), Me.dt750_204.Sys_NumDicColumn.ColumnName)
                Return retVal
            End Get
            Set
                Me.SetField(Me(Me.dt750_204.Sys_NumDicColumn), value, Me.dt750_204.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
