Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class ds750_088
    Inherits DataSetBase

    Private dt750_088 As _750_088DataTable

    Public Sub New()

        MyBase.New()
        Call InitClass()

    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)

        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not strSchema Is Nothing Then
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If Not ds.Tables("750_088") Is Nothing Then
                Tables.Add(New _750_088DataTable(ds.Tables("750_088")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Call InitVars()
        Else
            Call InitClass()
        End If
        GetSerializationData(info, context)

    End Sub

    Friend Sub InitVars()

        Me.dt750_088 = CType(Me.Tables("750_088"), _750_088DataTable)

        If Not Me.dt750_088 Is Nothing Then
            Me.dt750_088.InitVars()
        End If

    End Sub

    Private Sub InitClass()

        Me.DataSetName = "ds750_088"
        Me.EnforceConstraints = True
        Me.dt750_088 = New _750_088DataTable
        Me.Tables.Add(Me.dt750_088)

    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase

        For Each objTable As DataTable In Me.Tables
            If Equals(objTable.GetType, objtype) Then
                Return CType(objTable, DataTableBase)
            End If
        Next
        Return Nothing

    End Function

    Public ReadOnly Property _750_088() As _750_088DataTable
        Get
            Return Me.dt750_088
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_088 = CType(MyBase.Clone, ds750_088)
        cln.InitVars()
        Return cln
    End Function

End Class
