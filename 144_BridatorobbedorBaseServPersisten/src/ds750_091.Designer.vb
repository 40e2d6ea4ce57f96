Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase


<Serializable(), _
        System.Diagnostics.DebuggerStepThrough()> _
    Public Class ds750_091
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Private dt750_091 As _750_091DataTable

    Public Sub New()
        MyBase.New()
        Call InitClass()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If strSchema IsNot Nothing Then
            Dim dsTemp As New System.Data.DataSet
            dsTemp.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If dsTemp.Tables("750_091") IsNot Nothing Then
                Me.Tables.Add(New _750_091DataTable(dsTemp.Tables("750_091")))
            End If
            Me.DataSetName = dsTemp.DataSetName
            Me.EnforceConstraints = dsTemp.EnforceConstraints
            Me.Merge(dsTemp, False, System.Data.MissingSchemaAction.Add)
            Call InitVars()
        Else
            Call InitClass()
        End If
        Call GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        Me.dt750_091 = CType(Me.Tables("750_091"), _750_091DataTable)
        If Not Me.dt750_091 Is Nothing Then
            Me.dt750_091.InitVars()
        End If
    End Sub

    Private Sub InitClass()
        With Me
            .DataSetName = "ds750_091"
            .EnforceConstraints = True
            .dt750_091 = New _750_091DataTable
            Me.Tables.Add(Me.dt750_091)
        End With
    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As System.Type) As Serv_DefBase.DataTableBase
        Dim objTable As DataTable
        For Each objTable In Me.Tables
            If objTable.GetType.Equals(objtype) Then
                Return objTable
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_091() As _750_091DataTable
        Get
            Return Me.dt750_091
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_091 = CType(MyBase.Clone, ds750_091)
        cln.InitVars()
        Return cln
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_091DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcCalcolo As DataColumn
        Private dcVoceBilancio As DataColumn
        Private dcValIni As DataColumn
        Private dcIncr As DataColumn
        Private dcDecr As DataColumn
        Private dcValFin As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn 'Nuova colonna inserita per autoincrement
        Private dcSys_NumDic As DataColumn

        Friend Sub New()
            MyBase.New("750_091")
            Call InitClass()

            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)

            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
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
            Me.dcVoceBilancio = MyBase.Columns("VoceBilancio")
            Me.dcValIni = MyBase.Columns("ValIni")
            Me.dcIncr = MyBase.Columns("Incr")
            Me.dcDecr = MyBase.Columns("Decr")
            Me.dcValFin = MyBase.Columns("ValFin")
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
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
            Me.dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveMov)
            Me.dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcolo)
            Me.dcVoceBilancio = New DataColumn("VoceBilancio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcVoceBilancio.MaxLength = 50
            MyBase.Columns.Add(Me.dcVoceBilancio)
            Me.dcValIni = New DataColumn("ValIni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcValIni)
            Me.dcIncr = New DataColumn("Incr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIncr)
            Me.dcDecr = New DataColumn("Decr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDecr)
            Me.dcValFin = New DataColumn("ValFin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcValFin)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)

            Me.Constraints.Add(New UniqueConstraint("Uqc750_091", New DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcChiaveMov, Me.dcSys_NumArc}, True))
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

        Public ReadOnly Property VoceBilancioColumn() As DataColumn
            Get
                Return Me.dcVoceBilancio
            End Get
        End Property

        Public ReadOnly Property ValIniColumn() As DataColumn
            Get
                Return Me.dcValIni
            End Get
        End Property

        Public ReadOnly Property IncrColumn() As DataColumn
            Get
                Return Me.dcIncr
            End Get
        End Property

        Public ReadOnly Property DecrColumn() As DataColumn
            Get
                Return Me.dcDecr
            End Get
        End Property

        Public ReadOnly Property ValFinColumn() As DataColumn
            Get
                Return Me.dcValFin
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

        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_091Row
            Get
                Return CType(MyBase.Rows(index), _750_091Row)
            End Get
        End Property

        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_091DataTable = CType(MyBase.Clone, _750_091DataTable)
            cln.InitVars()
            Return cln
        End Function

        Public Function New_750_091Row() As _750_091Row
            Return CType(MyBase.NewRow, _750_091Row)
        End Function

        Public Sub Remove_750_091Row(ByVal row As _750_091Row)
            MyBase.Rows.Remove(row)
        End Sub

        Public Sub Add_750_091Row(ByVal row As _750_091Row)
            MyBase.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As DataRow
            Return New _750_091Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_091Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_091Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_091Row)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_091Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_091 As _750_091DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_091 = CType(Me.Table, _750_091DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_091.FLAGColumn), dt750_091.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_091.FLAGColumn), Value, dt750_091.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_091.DatVarColumn), dt750_091.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_091.DatVarColumn), Value, dt750_091.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_091.OraVarColumn), dt750_091.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_091.OraVarColumn), Value, dt750_091.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_091.FlagEditColumn), dt750_091.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_091.FlagEditColumn), Value, dt750_091.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_091.ChiavePadreDicColumn), dt750_091.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_091.ChiavePadreDicColumn), Value, dt750_091.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_091.ChiavePadreCustomColumn), dt750_091.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_091.ChiavePadreCustomColumn), Value, dt750_091.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_091.ChiaveCustomColumn), dt750_091.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_091.ChiaveCustomColumn), Value, dt750_091.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_091.ChiaveMovColumn), dt750_091.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_091.ChiaveMovColumn), Value, dt750_091.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property Calcolo() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_091.CalcoloColumn), dt750_091.CalcoloColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                If Not "0|1".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_091", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_091.CalcoloColumn), Value, dt750_091.CalcoloColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_091.VoceBilancioColumn), dt750_091.VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_091.VoceBilancioColumn), Value, dt750_091.VoceBilancioColumn.ColumnName)
            End Set
        End Property

        Public Property ValIni() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_091.ValIniColumn), dt750_091.ValIniColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_091.ValIniColumn), Value, dt750_091.ValIniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValIni(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_091.ValIniColumn), dt750_091.ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Incr() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_091.IncrColumn), dt750_091.IncrColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_091.IncrColumn), Value, dt750_091.IncrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Incr(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_091.IncrColumn), dt750_091.IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Decr() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_091.DecrColumn), dt750_091.DecrColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_091.DecrColumn), Value, dt750_091.DecrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Decr(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_091.DecrColumn), dt750_091.DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValFin() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_091.ValFinColumn), dt750_091.ValFinColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_091.ValFinColumn), Value, dt750_091.ValFinColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValFin(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_091.ValFinColumn), dt750_091.ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_091.Sys_NumArcColumn), dt750_091.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_091.Sys_NumArcColumn), Value, dt750_091.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Int32
            Get
                Return MyBase.GetFieldInt(Me(dt750_091.Sys_IdentityColumn), dt750_091.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                MyBase.SetField(Me(dt750_091.Sys_IdentityColumn), Value, dt750_091.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Int32
            Get
                Return MyBase.GetFieldInt(Me(dt750_091.Sys_NumDicColumn), dt750_091.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                MyBase.SetField(Me(dt750_091.Sys_NumDicColumn), Value, dt750_091.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
