Option Strict Off
Option Explicit On

<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Private dt750_027 As _750_027DataTable
    
    Private dt750_034 As _750_034DataTable
    
    Private dt750_035 As _750_035DataTable
    
    Private dt750_450 As _750_450DataTable
    
    Public Sub New()
        MyBase.New()
        Me.InitClass()
    End Sub
    
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_027")) Is Nothing) Then
                MyBase.Tables.Add(New _750_027DataTable(ds.Tables("750_027")))
            End If
            If (Not (ds.Tables("750_034")) Is Nothing) Then
                MyBase.Tables.Add(New _750_034DataTable(ds.Tables("750_034")))
            End If
            If (Not (ds.Tables("750_035")) Is Nothing) Then
                MyBase.Tables.Add(New _750_035DataTable(ds.Tables("750_035")))
            End If
            If (Not (ds.Tables("750_450")) Is Nothing) Then
                MyBase.Tables.Add(New _750_450DataTable(ds.Tables("750_450")))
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
        Me.dt750_027 = CType(MyBase.Tables("750_027"),_750_027DataTable)
        If (Not (Me.dt750_027) Is Nothing) Then
            Me.dt750_027.InitVars
        End If
        Me.dt750_034 = CType(MyBase.Tables("750_034"),_750_034DataTable)
        If (Not (Me.dt750_034) Is Nothing) Then
            Me.dt750_034.InitVars
        End If
        Me.dt750_035 = CType(MyBase.Tables("750_035"),_750_035DataTable)
        If (Not (Me.dt750_035) Is Nothing) Then
            Me.dt750_035.InitVars
        End If
        Me.dt750_450 = CType(MyBase.Tables("750_450"),_750_450DataTable)
        If (Not (Me.dt750_450) Is Nothing) Then
            Me.dt750_450.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_Obbligatori"
        Me.EnforceConstraints = true
        Me.dt750_027 = New _750_027DataTable()
        MyBase.Tables.Add(Me.dt750_027)
        Me.dt750_034 = New _750_034DataTable()
        MyBase.Tables.Add(Me.dt750_034)
        Me.dt750_035 = New _750_035DataTable()
        MyBase.Tables.Add(Me.dt750_035)
        Me.dt750_450 = New _750_450DataTable()
        MyBase.Tables.Add(Me.dt750_450)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        For Each dt As System.Data.DataTable In Me.Tables
            If System.Object.Equals(dt.GetType, objtype) Then
                Return CType(dt, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_027() As _750_027DataTable
        Get
            Return Me.dt750_027
        End Get
    End Property
    
    Public ReadOnly Property _750_034() As _750_034DataTable
        Get
            Return Me.dt750_034
        End Get
    End Property
    
    Public ReadOnly Property _750_035() As _750_035DataTable
        Get
            Return Me.dt750_035
        End Get
    End Property
    
    Public ReadOnly Property _750_450() As _750_450DataTable
        Get
            Return Me.dt750_450
        End Get
    End Property
    
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_Obbligatori = CType(MyBase.Clone,ds750_Obbligatori)
        cln.InitVars
        Return cln
    End Function
    
    End Class
