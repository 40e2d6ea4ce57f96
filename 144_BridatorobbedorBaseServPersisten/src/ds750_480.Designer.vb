Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_480
    Inherits DataSetBase

    Private dt750_480 As _750_480DataTable

    Public Sub New()
        MyBase.New()

        InitClass()

    End Sub

    Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New Xml.XmlTextReader(New IO.StringReader(strSchema)))
            If Not (ds.Tables("750_480") Is Nothing) Then
                Tables.Add(New _750_480DataTable(ds.Tables("750_480")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Data.MissingSchemaAction.Add)
            InitVars()
        Else
            InitClass()
        End If

        GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()

        dt750_480 = CType(Tables("750_480"), _750_480DataTable)
        If Not dt750_480 Is Nothing Then
            dt750_480.InitVars()
        End If

    End Sub

    Private Sub InitClass()

        Me.DataSetName = "ds750_480"
        Me.EnforceConstraints = True

        dt750_480 = New _750_480DataTable()
        Tables.Add(dt750_480)

    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim dt As Data.DataTable

        For Each dt In Tables
            If Object.Equals(dt.GetType(), objtype) Then

                Return CType(dt, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_480() As _750_480DataTable
        Get
            Return dt750_480
        End Get
    End Property

    Public Overrides Function Clone() As DataSet

        Dim cln As ds750_480 = CType(MyBase.Clone, ds750_480)

        cln.InitVars()

        Return cln

    End Function
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_480DataTable
        Inherits DataTableBase
        Implements IEnumerable

        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCodFis As DataColumn
        Private dcCognome As DataColumn
        Private dcNome As DataColumn
        Private dcDenom1 As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn
        Friend Sub New()
            MyBase.New("750_480")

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

            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadre = MyBase.Columns("ChiavePadre")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcCodFis = MyBase.Columns("CodFis")
            dcCognome = MyBase.Columns("Cognome")
            dcNome = MyBase.Columns("Nome")
            dcDenom1 = MyBase.Columns("Denom1")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")

        End Sub
        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, MappingType.Element)
            dcChiavePadre.MaxLength = 4
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            dcCodFis = New DataColumn("CodFis", GetType(String), Nothing, MappingType.Element)
            dcCodFis.MaxLength = 11
            MyBase.Columns.Add(dcCodFis)
            dcCognome = New DataColumn("Cognome", GetType(String), Nothing, MappingType.Element)
            dcCognome.MaxLength = 24
            MyBase.Columns.Add(dcCognome)
            dcNome = New DataColumn("Nome", GetType(String), Nothing, MappingType.Element)
            dcNome.MaxLength = 20
            MyBase.Columns.Add(dcNome)
            dcDenom1 = New DataColumn("Denom1", GetType(String), Nothing, MappingType.Element)
            dcDenom1.MaxLength = 60
            MyBase.Columns.Add(dcDenom1)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, MappingType.Element)
            dcSys_Identity.AllowDBNull = False

            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Int32), Nothing, MappingType.Element)
            dcSys_NumDic.AllowDBNull = False

            MyBase.Columns.Add(dcSys_NumDic)
            Dim pk(2) As DataColumn
            pk(0) = dcChiavePadre
            pk(1) = dcChiaveCustom
            pk(2) = dcSys_NumArc

            Dim newContraint As New UniqueConstraint("Uqc750_480", pk, True)
            MyBase.Constraints.Add(newContraint)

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

        Public ReadOnly Property CodFisColumn() As DataColumn
            Get
                Return dcCodFis
            End Get
        End Property

        Public ReadOnly Property CognomeColumn() As DataColumn
            Get
                Return dcCognome
            End Get
        End Property

        Public ReadOnly Property NomeColumn() As DataColumn
            Get
                Return dcNome
            End Get
        End Property

        Public ReadOnly Property Denom1Column() As DataColumn
            Get
                Return dcDenom1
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
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_480Row
            Get
                Return CType(Me.Rows(index), _750_480Row)
            End Get
        End Property
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_480DataTable = CType(MyBase.Clone, _750_480DataTable)
            cln.InitVars()
            Return cln
        End Function

        Public Function New_750_480Row() As _750_480Row
            Return CType(NewRow, _750_480Row)
        End Function
        Public Sub Remove_750_480Row(ByVal row As _750_480Row)
            Rows.Remove(row)
        End Sub
        Public Sub Add_750_480Row(ByVal row As _750_480Row)
            Rows.Add(row)
        End Sub
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_480Row(builder)
        End Function
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_480Row)
        End Function
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_480Row
            Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_480Row)
        End Function

    End Class
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_480Row
        Inherits DataRowBase

        Private dt750_480 As _750_480DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)

            dt750_480 = CType(Me.Table, _750_480DataTable)

        End Sub

        Public Property FLAG() As String
            Get
                Dim _FLAG As Object

                _FLAG = Me.Item(dt750_480.FLAGColumn)
                Return MyBase.GetFieldString(Of Object)(_FLAG, dt750_480.FLAGColumn.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _FLAG As Object

                _FLAG = Me.Item(dt750_480.FLAGColumn)
                MyBase.SetField(Of String)(_FLAG, Value, dt750_480.FLAGColumn.ColumnName)
                Me.Item(dt750_480.FLAGColumn) = _FLAG

            End Set
        End Property

        Public Property DatVar() As String
            Get
                Dim _DatVar As Object

                _DatVar = Me.Item(dt750_480.DatVarColumn)
                Return MyBase.GetFieldString(Of Object)(_DatVar, dt750_480.DatVarColumn.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _DatVar As Object

                _DatVar = Me.Item(dt750_480.DatVarColumn)
                MyBase.SetField(Of String)(_DatVar, Value, dt750_480.DatVarColumn.ColumnName)
                Me.Item(dt750_480.DatVarColumn) = _DatVar

            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim _OraVar As Object

                _OraVar = Me.Item(dt750_480.OraVarColumn)
                Return MyBase.GetFieldString(Of Object)(_OraVar, dt750_480.OraVarColumn.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _OraVar As Object

                _OraVar = Me.Item(dt750_480.OraVarColumn)
                MyBase.SetField(Of String)(_OraVar, Value, dt750_480.OraVarColumn.ColumnName)
                Me.Item(dt750_480.OraVarColumn) = _OraVar

            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim _FlagEdit As Object

                _FlagEdit = Me.Item(dt750_480.FlagEditColumn)
                Return MyBase.GetFieldString(Of Object)(_FlagEdit, dt750_480.FlagEditColumn.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _FlagEdit As Object

                _FlagEdit = Me.Item(dt750_480.FlagEditColumn)
                MyBase.SetField(Of String)(_FlagEdit, Value, dt750_480.FlagEditColumn.ColumnName)
                Me.Item(dt750_480.FlagEditColumn) = _FlagEdit

            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Dim _ChiavePadre As Object

                _ChiavePadre = Me.Item(dt750_480.ChiavePadreColumn)
                Return MyBase.GetFieldString(Of Object)(_ChiavePadre, dt750_480.ChiavePadreColumn.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _ChiavePadre As Object

                _ChiavePadre = Me.Item(dt750_480.ChiavePadreColumn)
                MyBase.SetField(Of String)(_ChiavePadre, Value, dt750_480.ChiavePadreColumn.ColumnName)
                Me.Item(dt750_480.ChiavePadreColumn) = _ChiavePadre

            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim _ChiaveCustom As Object

                _ChiaveCustom = Me.Item(dt750_480.ChiaveCustomColumn)
                Return MyBase.GetFieldString(Of Object)(_ChiaveCustom, dt750_480.ChiaveCustomColumn.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _ChiaveCustom As Object

                _ChiaveCustom = Me.Item(dt750_480.ChiaveCustomColumn)
                MyBase.SetField(Of String)(_ChiaveCustom, Value, dt750_480.ChiaveCustomColumn.ColumnName)
                Me.Item(dt750_480.ChiaveCustomColumn) = _ChiaveCustom

            End Set
        End Property

        Public Property CodFis() As String
            Get
                Dim _CodFis As Object

                _CodFis = Me.Item(dt750_480.CodFisColumn)
                Return MyBase.GetFieldString(Of Object)(_CodFis, dt750_480.CodFisColumn.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _CodFis As Object

                _CodFis = Me.Item(dt750_480.CodFisColumn)
                MyBase.SetField(Of String)(_CodFis, Value, dt750_480.CodFisColumn.ColumnName)
                Me.Item(dt750_480.CodFisColumn) = _CodFis

            End Set
        End Property

        Public Property Cognome() As String
            Get
                Dim _Cognome As Object

                _Cognome = Me.Item(dt750_480.CognomeColumn)
                Return MyBase.GetFieldString(Of Object)(_Cognome, dt750_480.CognomeColumn.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _Cognome As Object

                _Cognome = Me.Item(dt750_480.CognomeColumn)
                MyBase.SetField(Of String)(_Cognome, Value, dt750_480.CognomeColumn.ColumnName)
                Me.Item(dt750_480.CognomeColumn) = _Cognome

            End Set
        End Property

        Public Property Nome() As String
            Get
                Dim _Nome As Object

                _Nome = Me.Item(dt750_480.NomeColumn)
                Return MyBase.GetFieldString(Of Object)(_Nome, dt750_480.NomeColumn.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _Nome As Object

                _Nome = Me.Item(dt750_480.NomeColumn)
                MyBase.SetField(Of String)(_Nome, Value, dt750_480.NomeColumn.ColumnName)
                Me.Item(dt750_480.NomeColumn) = _Nome

            End Set
        End Property

        Public Property Denom1() As String
            Get
                Dim _Denom1 As Object

                _Denom1 = Me.Item(dt750_480.Denom1Column)
                Return MyBase.GetFieldString(Of Object)(_Denom1, dt750_480.Denom1Column.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _Denom1 As Object

                _Denom1 = Me.Item(dt750_480.Denom1Column)
                MyBase.SetField(Of String)(_Denom1, Value, dt750_480.Denom1Column.ColumnName)
                Me.Item(dt750_480.Denom1Column) = _Denom1

            End Set
        End Property

        Public Property Sys_NumArc() As String
            Get
                Dim _Sys_NumArc As Object

                _Sys_NumArc = Me.Item(dt750_480.Sys_NumArcColumn)
                Return MyBase.GetFieldString(Of Object)(_Sys_NumArc, dt750_480.Sys_NumArcColumn.ColumnName)

            End Get
            Set(ByVal Value As String)
                Dim _Sys_NumArc As Object

                _Sys_NumArc = Me.Item(dt750_480.Sys_NumArcColumn)
                MyBase.SetField(Of String)(_Sys_NumArc, Value, dt750_480.Sys_NumArcColumn.ColumnName)
                Me.Item(dt750_480.Sys_NumArcColumn) = _Sys_NumArc

            End Set
        End Property

        Public Property Sys_Identity() As Int32
            Get
                Dim _Sys_Identity As Object

                _Sys_Identity = Me.Item(dt750_480.Sys_IdentityColumn)
                Return MyBase.GetFieldInt(Of Object)(_Sys_Identity, dt750_480.Sys_IdentityColumn.ColumnName)

            End Get
            Set(ByVal Value As Int32)
                Dim _Sys_Identity As Object

                _Sys_Identity = Me.Item(dt750_480.Sys_IdentityColumn)
                MyBase.SetField(Of Int32)(_Sys_Identity, Value, dt750_480.Sys_IdentityColumn.ColumnName)
                Me.Item(dt750_480.Sys_IdentityColumn) = _Sys_Identity

            End Set
        End Property

        Public Property Sys_NumDic() As Int32
            Get
                Dim _Sys_NumDic As Object

                _Sys_NumDic = Me.Item(dt750_480.Sys_NumDicColumn)
                Return MyBase.GetFieldInt(Of Object)(_Sys_NumDic, dt750_480.Sys_NumDicColumn.ColumnName)

            End Get
            Set(ByVal Value As Int32)
                Dim _Sys_NumDic As Object

                _Sys_NumDic = Me.Item(dt750_480.Sys_NumDicColumn)
                MyBase.SetField(Of Int32)(_Sys_NumDic, Value, dt750_480.Sys_NumDicColumn.ColumnName)
                Me.Item(dt750_480.Sys_NumDicColumn) = _Sys_NumDic

            End Set
        End Property

    End Class

End Class
