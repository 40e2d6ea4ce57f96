Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Collections
Imports System.Xml


<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_451
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
	
	Private dt750_451 As _750_451DataTable
	
	Public Sub New()
		Call Me.InitClass
	End Sub
	
	Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
		Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
		If Not (strSchema Is Nothing) Then
			Dim ds As DataSet = New DataSet
			ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
			If (Not (ds.Tables("750_451")) Is Nothing) Then
				MyBase.Tables.Add(New _750_451DataTable(ds.Tables("750_451")))
			End If
			Me.DataSetName = ds.DataSetName
			Me.EnforceConstraints = ds.EnforceConstraints
			Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
			Call InitVars()
		Else
			Call Me.InitClass()
		End If
		MyBase.GetSerializationData(info, context)
	End Sub
	
	Friend Sub InitVars()
		Me.dt750_451 = CType(MyBase.Tables("750_451"),_750_451DataTable)
		If (Not (Me.dt750_451) Is Nothing) Then
			Me.dt750_451.InitVars
		End If
	End Sub
	
	Private Sub InitClass()
		MyBase.DataSetName = "ds750_451"
		MyBase.EnforceConstraints = true
		Me.dt750_451 = New _750_451DataTable
		MyBase.Tables.Add(Me.dt750_451)
	End Sub
	
	Protected Overrides Function ShouldSerializeTables() As Boolean
		Return false
	End Function
	
	Protected Overrides Function ShouldSerializeRelations() As Boolean
		Return false
	End Function
	
	Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
		Dim objTab As Data.DataTable
		For Each objTab in Me.Tables
			If Object.Equals(objTab.GetType, objtype) Then
				Return objTab
			End If
		Next
		Return Nothing
	End Function
	
	Public ReadOnly Property _750_451() As _750_451DataTable
		Get
			Return Me.dt750_451
		End Get
	End Property
	
	Public Overrides Function Clone() As System.Data.DataSet
		Dim cln As ds750_451 = CType(MyBase.Clone,ds750_451)
		cln.InitVars
		Return cln
	End Function
	
	<System.Diagnostics.DebuggerStepThrough()>  _
	Public Class _750_451DataTable
		Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
		Implements IEnumerable
		
		Private dcFLAG As DataColumn
		
		Private dcDatVar As DataColumn
		
		Private dcOraVar As DataColumn
		
		Private dcFlagEdit As DataColumn
		
		Private dcChiavePadreDic As DataColumn
		
		Private dcChiavePadreCustom As DataColumn
		
		Private dcChiaveCustom As DataColumn
		
		Private dcS490 As DataColumn
		
		Private dcSys_NumArc As DataColumn
		
		Private dcSys_Identity As DataColumn
		
		Private dcSys_NumDic As DataColumn
		
		Friend Sub New()
			MyBase.New("750_451")
			Call Me.InitClass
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
			Me.dcFLAG = MyBase.Columns("FLAG")
			Me.dcDatVar = MyBase.Columns("DatVar")
			Me.dcOraVar = MyBase.Columns("OraVar")
			Me.dcFlagEdit = MyBase.Columns("FlagEdit")
			Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
			Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
			Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
			Me.dcS490 = MyBase.Columns("S490")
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
			Me.dcS490 = New DataColumn("S490", GetType(System.String), Nothing, System.Data.MappingType.Element)
			Me.dcS490.MaxLength = 20
			MyBase.Columns.Add(Me.dcS490)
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
			Dim pk(4) As DataColumn
			pk(0) = Me.dcChiavePadreDic
			pk(1) = Me.dcChiavePadreCustom
			pk(2) = Me.dcChiaveCustom
			pk(3) = Me.dcSys_NumArc
			pk(4) = Me.dcSys_Identity
			MyBase.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_451", pk, true))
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
		
		Public ReadOnly Property S490Column() As DataColumn
			Get
				Return Me.dcS490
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
				Return MyBase.Rows.Count
			End Get
		End Property
		
		Public Default ReadOnly Property Item(ByVal index As Int32) As _750_451Row
			Get
				Return CType(MyBase.Rows(index),_750_451Row)
			End Get
		End Property
		
		Public Overrides Function Clone() As System.Data.DataTable
			Dim cln As _750_451DataTable = CType(MyBase.Clone,_750_451DataTable)
			cln.InitVars
			Return cln
		End Function
		
		Public Function New_750_451Row() As _750_451Row
			Return CType(MyBase.NewRow,_750_451Row)
		End Function
		
		Public Sub Remove_750_451Row(ByVal row As _750_451Row)
			MyBase.Rows.Remove(row)
		End Sub
		
		Public Sub Add_750_451Row(ByVal row As _750_451Row)
			MyBase.Rows.Add(row)
		End Sub
		
		Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
			Return MyBase.Rows.GetEnumerator
		End Function
		
		Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
			Return New _750_451Row(builder)
		End Function
		
		Protected Overrides Function GetRowType() As System.Type
			Return GetType(_750_451Row)
		End Function
		
		Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Int32) As _750_451Row
			Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}),_750_451Row)
		End Function
	End Class
	
	<System.Diagnostics.DebuggerStepThrough()>  _
	Public Class _750_451Row
		Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
		Private dt750_451 As _750_451DataTable
		
		Friend Sub New(ByVal rb As DataRowBuilder)
			MyBase.New(rb)
			Me.dt750_451 = CType(MyBase.Table,_750_451DataTable)
		End Sub
		
		Public Property FLAG() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_451.FLAGColumn), Me.dt750_451.FLAGColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.FLAGColumn), value, Me.dt750_451.FLAGColumn.ColumnName)
			End Set
		End Property
		
		Public Property DatVar() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_451.DatVarColumn), Me.dt750_451.DatVarColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.DatVarColumn), value, Me.dt750_451.DatVarColumn.ColumnName)
			End Set
		End Property
		
		Public Property OraVar() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_451.OraVarColumn), Me.dt750_451.OraVarColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.OraVarColumn), value, Me.dt750_451.OraVarColumn.ColumnName)
			End Set
		End Property
		
		Public Property FlagEdit() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_451.FlagEditColumn), Me.dt750_451.FlagEditColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.FlagEditColumn), value, Me.dt750_451.FlagEditColumn.ColumnName)
			End Set
		End Property
		
		Public Property ChiavePadreDic() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_451.ChiavePadreDicColumn), Me.dt750_451.ChiavePadreDicColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.ChiavePadreDicColumn), value, Me.dt750_451.ChiavePadreDicColumn.ColumnName)
			End Set
		End Property
		
		Public Property ChiavePadreCustom() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_451.ChiavePadreCustomColumn), Me.dt750_451.ChiavePadreCustomColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.ChiavePadreCustomColumn), value, Me.dt750_451.ChiavePadreCustomColumn.ColumnName)
			End Set
		End Property
		
		Public Property ChiaveCustom() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_451.ChiaveCustomColumn), Me.dt750_451.ChiaveCustomColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.ChiaveCustomColumn), value, Me.dt750_451.ChiaveCustomColumn.ColumnName)
			End Set
		End Property
		
		Public Property S490() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_451.S490Column), Me.dt750_451.S490Column.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.S490Column), value, Me.dt750_451.S490Column.ColumnName)
			End Set
		End Property
		
		Public Property Sys_NumArc() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_451.Sys_NumArcColumn), Me.dt750_451.Sys_NumArcColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.Sys_NumArcColumn), value, Me.dt750_451.Sys_NumArcColumn.ColumnName)
			End Set
		End Property
		
		Public Property Sys_Identity() As Int32
			Get
				Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_451.Sys_IdentityColumn), Me.dt750_451.Sys_IdentityColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.Sys_IdentityColumn), value, Me.dt750_451.Sys_IdentityColumn.ColumnName)
			End Set
		End Property
		
		Public Property Sys_NumDic() As Int32
			Get
				Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_451.Sys_NumDicColumn), Me.dt750_451.Sys_NumDicColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_451.Sys_NumDicColumn), value, Me.dt750_451.Sys_NumDicColumn.ColumnName)
			End Set
		End Property
		
	End Class
	
End Class
