'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_118
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Private dt750_118 As _750_118DataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    '''<remarks>
    '''The following is a Binary serialization.
    '''</remarks>
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_118"))  Is Nothing) Then
                MyBase.Tables.Add(New _750_118DataTable(ds.Tables("750_118")))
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
        Me.dt750_118 = CType(MyBase.Tables("750_118"),_750_118DataTable)
        If (Not (Me.dt750_118) Is Nothing) Then
            Me.dt750_118.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_118"
        Me.EnforceConstraints = true
        Me.dt750_118 = New _750_118DataTable()
        MyBase.Tables.Add(Me.dt750_118)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim objTable As  System.Data.DataTable
    	For Each objTable In Me.Tables
    		If ( Equals(objTable.GetType,objtype)) Then
    			Return CType(objTable, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
    		End If
    	Next
    	Return Nothing
    End Function
    
    
    Public ReadOnly Property _750_118() As _750_118DataTable
        Get
            Return Me.dt750_118
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ds750_118 = CType(MyBase.Clone,ds750_118)
        cln.InitVars
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_118DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcKeyDic As Global.System.Data.DataColumn
        
        Private dcKeyRagSoc As Global.System.Data.DataColumn
        
        Private dcKeyCodFis As Global.System.Data.DataColumn
        
        Private dcKeyCodAnag As Global.System.Data.DataColumn
        
        Private dcChiusa As Global.System.Data.DataColumn
        
        Private dcTipoDich As Global.System.Data.DataColumn
        
        Private dcCompilata As Global.System.Data.DataColumn
        
        Private dcControllata As Global.System.Data.DataColumn
        
        Private dcStampata As Global.System.Data.DataColumn
        
        Private dcScaricata As Global.System.Data.DataColumn
        
        Private dcTipoDich_IRAP As Global.System.Data.DataColumn
        
        Private dcCompilata_IRAP As Global.System.Data.DataColumn
        
        Private dcControllata_IRAP As Global.System.Data.DataColumn
        
        Private dcStampata_IRAP As Global.System.Data.DataColumn
        
        Private dcScaricata_IRAP As Global.System.Data.DataColumn
        
        Private dcSimulazione As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_ProcessId As Global.System.Data.DataColumn
        
        Private dcSys_UserNumber As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("750_118")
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
            Me.dcKeyDic = MyBase.Columns("KeyDic")
            Me.dcKeyRagSoc = MyBase.Columns("KeyRagSoc")
            Me.dcKeyCodFis = MyBase.Columns("KeyCodFis")
            Me.dcKeyCodAnag = MyBase.Columns("KeyCodAnag")
            Me.dcChiusa = MyBase.Columns("Chiusa")
            Me.dcTipoDich = MyBase.Columns("TipoDich")
            Me.dcCompilata = MyBase.Columns("Compilata")
            Me.dcControllata = MyBase.Columns("Controllata")
            Me.dcStampata = MyBase.Columns("Stampata")
            Me.dcScaricata = MyBase.Columns("Scaricata")
            Me.dcTipoDich_IRAP = MyBase.Columns("TipoDich_IRAP")
            Me.dcCompilata_IRAP = MyBase.Columns("Compilata_IRAP")
            Me.dcControllata_IRAP = MyBase.Columns("Controllata_IRAP")
            Me.dcStampata_IRAP = MyBase.Columns("Stampata_IRAP")
            Me.dcScaricata_IRAP = MyBase.Columns("Scaricata_IRAP")
            Me.dcSimulazione = MyBase.Columns("Simulazione")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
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
            Me.dcKeyDic = New Global.System.Data.DataColumn("KeyDic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcKeyDic.MaxLength = 4
            Me.dcKeyDic.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcKeyDic)
            Me.dcKeyRagSoc = New Global.System.Data.DataColumn("KeyRagSoc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcKeyRagSoc.MaxLength = 40
            Me.dcKeyRagSoc.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcKeyRagSoc)
            Me.dcKeyCodFis = New Global.System.Data.DataColumn("KeyCodFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcKeyCodFis.MaxLength = 17
            Me.dcKeyCodFis.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcKeyCodFis)
            Me.dcKeyCodAnag = New Global.System.Data.DataColumn("KeyCodAnag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcKeyCodAnag.MaxLength = 12
            Me.dcKeyCodAnag.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcKeyCodAnag)
            Me.dcChiusa = New Global.System.Data.DataColumn("Chiusa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiusa.MaxLength = 1
            MyBase.Columns.Add(Me.dcChiusa)
            Me.dcTipoDich = New Global.System.Data.DataColumn("TipoDich", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoDich)
            Me.dcCompilata = New Global.System.Data.DataColumn("Compilata", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCompilata.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompilata)
            Me.dcControllata = New Global.System.Data.DataColumn("Controllata", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcControllata.MaxLength = 1
            MyBase.Columns.Add(Me.dcControllata)
            Me.dcStampata = New Global.System.Data.DataColumn("Stampata", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcStampata.MaxLength = 1
            MyBase.Columns.Add(Me.dcStampata)
            Me.dcScaricata = New Global.System.Data.DataColumn("Scaricata", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcScaricata.MaxLength = 1
            MyBase.Columns.Add(Me.dcScaricata)
            Me.dcTipoDich_IRAP = New Global.System.Data.DataColumn("TipoDich_IRAP", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoDich_IRAP)
            Me.dcCompilata_IRAP = New Global.System.Data.DataColumn("Compilata_IRAP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCompilata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompilata_IRAP)
            Me.dcControllata_IRAP = New Global.System.Data.DataColumn("Controllata_IRAP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcControllata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcControllata_IRAP)
            Me.dcStampata_IRAP = New Global.System.Data.DataColumn("Stampata_IRAP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcStampata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcStampata_IRAP)
            Me.dcScaricata_IRAP = New Global.System.Data.DataColumn("Scaricata_IRAP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcScaricata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcScaricata_IRAP)
            Me.dcSimulazione = New Global.System.Data.DataColumn("Simulazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSimulazione.MaxLength = 1
            MyBase.Columns.Add(Me.dcSimulazione)
            Me.dcSys_Identity = New Global.System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_ProcessId = New Global.System.Data.DataColumn("Sys_ProcessId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_ProcessId)
            Me.dcSys_UserNumber = New Global.System.Data.DataColumn("Sys_UserNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_UserNumber)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Uqc750_118", New Global.System.Data.DataColumn() {Me.dcKeyDic, Me.dcSys_Identity, Me.dcSys_ProcessId, Me.dcSys_UserNumber}, true))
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
        
        Public ReadOnly Property KeyDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKeyDic
            End Get
        End Property
        
        Public ReadOnly Property KeyRagSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKeyRagSoc
            End Get
        End Property
        
        Public ReadOnly Property KeyCodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKeyCodFis
            End Get
        End Property
        
        Public ReadOnly Property KeyCodAnagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcKeyCodAnag
            End Get
        End Property
        
        Public ReadOnly Property ChiusaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiusa
            End Get
        End Property
        
        Public ReadOnly Property TipoDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDich
            End Get
        End Property
        
        Public ReadOnly Property CompilataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompilata
            End Get
        End Property
        
        Public ReadOnly Property ControllataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcControllata
            End Get
        End Property
        
        Public ReadOnly Property StampataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStampata
            End Get
        End Property
        
        Public ReadOnly Property ScaricataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcScaricata
            End Get
        End Property
        
        Public ReadOnly Property TipoDich_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDich_IRAP
            End Get
        End Property
        
        Public ReadOnly Property Compilata_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompilata_IRAP
            End Get
        End Property
        
        Public ReadOnly Property Controllata_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcControllata_IRAP
            End Get
        End Property
        
        Public ReadOnly Property Stampata_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStampata_IRAP
            End Get
        End Property
        
        Public ReadOnly Property Scaricata_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcScaricata_IRAP
            End Get
        End Property
        
        Public ReadOnly Property SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSimulazione
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_ProcessIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_ProcessId
            End Get
        End Property
        
        Public ReadOnly Property Sys_UserNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_UserNumber
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_118Row
            Get
                Return CType(Me.Rows(index),_750_118Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_118DataTable = CType(MyBase.Clone,_750_118DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_118Row() As _750_118Row
            Return CType(Me.NewRow,_750_118Row)
        End Function
        
        Public Sub Remove_750_118Row(ByVal row As _750_118Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_118Row(ByVal row As _750_118Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_118Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_118Row)
        End Function
        
        Public Function FindByKey(ByVal KeyDic As String, ByVal Sys_Identity As Integer, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_118Row
            Return CType(Me.Rows.Find(New Object() {KeyDic, Sys_Identity, Sys_ProcessId, Sys_UserNumber}),_750_118Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_118Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_118 As _750_118DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_118 = CType(Me.Table,_750_118DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.FLAGColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.FLAGColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.FLAGColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.FLAGColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.DatVarColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.DatVarColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.DatVarColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.DatVarColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.OraVarColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.OraVarColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.OraVarColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.OraVarColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.FlagEditColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.FlagEditColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.FlagEditColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.FlagEditColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property KeyDic() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.KeyDicColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.KeyDicColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.KeyDicColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.KeyDicColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property KeyRagSoc() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.KeyRagSocColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.KeyRagSocColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.KeyRagSocColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.KeyRagSocColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property KeyCodFis() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.KeyCodFisColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.KeyCodFisColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.KeyCodFisColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.KeyCodFisColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property KeyCodAnag() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.KeyCodAnagColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.KeyCodAnagColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.KeyCodAnagColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.KeyCodAnagColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Chiusa() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.ChiusaColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.ChiusaColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.ChiusaColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.ChiusaColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property TipoDich() As Short
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.TipoDichColumn
                Dim obj As Object = Me.Item(col)
                Dim result As Short = MyBase.GetFieldShort(obj, Me.dt750_118.TipoDichColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.TipoDichColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.TipoDichColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Compilata() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.CompilataColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.CompilataColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.CompilataColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.CompilataColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Controllata() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.ControllataColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.ControllataColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.ControllataColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.ControllataColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Stampata() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.StampataColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.StampataColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.StampataColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.StampataColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Scaricata() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.ScaricataColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.ScaricataColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.ScaricataColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.ScaricataColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property TipoDich_IRAP() As Short
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.TipoDich_IRAPColumn
                Dim obj As Object = Me.Item(col)
                Dim result As Short = MyBase.GetFieldShort(obj, Me.dt750_118.TipoDich_IRAPColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.TipoDich_IRAPColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.TipoDich_IRAPColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Compilata_IRAP() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Compilata_IRAPColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.Compilata_IRAPColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Compilata_IRAPColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.Compilata_IRAPColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Controllata_IRAP() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Controllata_IRAPColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.Controllata_IRAPColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Controllata_IRAPColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.Controllata_IRAPColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Stampata_IRAP() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Stampata_IRAPColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.Stampata_IRAPColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Stampata_IRAPColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.Stampata_IRAPColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Scaricata_IRAP() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Scaricata_IRAPColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.Scaricata_IRAPColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Scaricata_IRAPColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.Scaricata_IRAPColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Simulazione() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.SimulazioneColumn
                Dim obj As Object = Me.Item(col)
                Dim result As String = MyBase.GetFieldString(obj, Me.dt750_118.SimulazioneColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.SimulazioneColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.SimulazioneColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Sys_IdentityColumn
                Dim obj As Object = Me.Item(col)
                Dim result As Integer = MyBase.GetFieldInt(obj, Me.dt750_118.Sys_IdentityColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Sys_IdentityColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.Sys_IdentityColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Sys_ProcessId() As Integer
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Sys_ProcessIdColumn
                Dim obj As Object = Me.Item(col)
                Dim result As Integer = MyBase.GetFieldInt(obj, Me.dt750_118.Sys_ProcessIdColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Sys_ProcessIdColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.Sys_ProcessIdColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
        
        Public Property Sys_UserNumber() As Integer
            Get
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Sys_UserNumberColumn
                Dim obj As Object = Me.Item(col)
                Dim result As Integer = MyBase.GetFieldInt(obj, Me.dt750_118.Sys_UserNumberColumn.ColumnName)
                Me.Item(col) = obj
                Return result
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dt750_118.Sys_UserNumberColumn
                Dim obj As Object = Me.Item(col)
                MyBase.SetField(obj, value, Me.dt750_118.Sys_UserNumberColumn.ColumnName)
                Me.Item(col) = obj
            End Set
        End Property
    End Class
    
End Class
