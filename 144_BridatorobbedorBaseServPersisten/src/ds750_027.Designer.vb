Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Private dt750_027 As _750_027DataTable

    Public Sub New()
        Call InitClass()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_027")) Is Nothing) Then
                Me.Tables.Add(New _750_027DataTable(ds.Tables("750_027")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        Me.GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        Me.dt750_027 = CType(Me.Tables("750_027"), _750_027DataTable)
        If Not (Me.dt750_027 Is Nothing) Then
            Me.dt750_027.InitVars()
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_027"
        Me.EnforceConstraints = True
        Me.dt750_027 = New _750_027DataTable()
        Me.Tables.Add(Me.dt750_027)
    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim obj As DataTable
        For Each obj In Me.Tables
            If obj.GetType Is objtype Then
                Return CType(obj, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_027() As _750_027DataTable
        Get
            Return Me.dt750_027
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_027 = CType(MyBase.Clone, ds750_027)
        cln.InitVars()
        Return cln
    End Function

End Class
