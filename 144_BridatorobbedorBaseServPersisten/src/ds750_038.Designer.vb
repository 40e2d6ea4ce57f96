Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(), _
DebuggerStepThrough()> _
Public Class ds750_038
    Inherits DataSetBase

    Private dt750_038 As _750_038DataTable

    Public Sub New()

        MyBase.New()
        InitClass()
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables.Item("750_038")) Is Nothing) Then
                Me.Tables.Add(New _750_038DataTable(ds.Tables.Item("750_038")))
            End If

            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            InitVars()
        Else
            InitClass()
        End If
        MyBase.GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()

        dt750_038 = CType(Tables.Item("750_038"), _750_038DataTable)
        If Not (dt750_038) Is Nothing Then
            dt750_038.InitVars()
        End If

    End Sub

    Private Sub InitClass()

        Me.DataSetName = "ds750_038"
        Me.EnforceConstraints = True
        dt750_038 = New _750_038DataTable()
        Me.Tables.Add(dt750_038)

    End Sub


    Protected Overrides Function ShouldSerializeTables() As Boolean

        Return False

    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean

        Return False

    End Function

    Public Overloads Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

        Dim obj As DataTable
        For Each obj In Me.Tables
            If Object.Equals(obj.[GetType](), objtype) Then
                Return obj
            End If
        Next

        Return Nothing

    End Function

    Public ReadOnly Property [_750_038]() As _750_038DataTable

        Get
            Return dt750_038
        End Get

    End Property

    Public Overrides Function Clone() As System.Data.DataSet

        Dim cln As ds750_038 = CType(MyBase.Clone(), ds750_038)
        cln.InitVars()
        Return cln

    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_038DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As Data.DataColumn

        Private dcDatVar As Data.DataColumn

        Private dcOraVar As Data.DataColumn

        Private dcFlagEdit As Data.DataColumn

        Private dcChiavePadre As Data.DataColumn

        Private dcChiaveCustom As Data.DataColumn

        Private dcCalc_P As Data.DataColumn

        Private dcSpeRec As Data.DataColumn

        Private dcSpeImm As Data.DataColumn

        Private dcNumP As Data.DataColumn

        Private dcSpeSisma50 As Data.DataColumn

        Private dcSpeSisma70 As Data.DataColumn

        Private dcSpeSisma75 As Data.DataColumn

        Private dcSpeSisma80 As Data.DataColumn

        Private dcSpeSisma85 As Data.DataColumn

        Private dcSpeSisma110 As Data.DataColumn

        Private dcSpeSisma110Inc As Data.DataColumn

        Private dcSpeSisma90 As Data.DataColumn

        Private dcSpeSisma70art119 As Data.DataColumn

        Private dcSpeEnerg50 As Data.DataColumn

        Private dcSpeEnerg110 As Data.DataColumn

        Private dcSpeEnergAnnoPrec90 As Data.DataColumn

        Private dcSpeEnergAnnoCorr70 As Data.DataColumn

        Private dcBonusVerde As Data.DataColumn

        Private dcBonusVerdeCond As Data.DataColumn

        Private dcSpeInfraRicVeicElett As Data.DataColumn

        Private dcSpeAcqRicVeicE110 As Data.DataColumn

        Private dcSpeAcqRicVeicE70 As Data.DataColumn

        Private dcSpeElimBarrArch As Data.DataColumn

        Private dcSys_NumArc As Data.DataColumn

        Private dcSys_Identity As Data.DataColumn

        Private dcSys_NumDic As Data.DataColumn

        Friend Sub New()

            MyBase.New("750_038")
            InitClass()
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

            dcFLAG = Columns("FLAG")

            dcDatVar = Columns("DatVar")

            dcOraVar = Columns("OraVar")

            dcFlagEdit = Columns("FlagEdit")

            dcChiavePadre = Columns("ChiavePadre")

            dcChiaveCustom = Columns("ChiaveCustom")

            dcCalc_P = Columns("Calc_P")

            dcSpeRec = Columns("SpeRec")

            dcSpeImm = Columns("SpeImm")

            dcNumP = Columns("NumP")

            dcSpeSisma50 = Columns("SpeSisma50")

            dcSpeSisma70 = Columns("SpeSisma70")

            dcSpeSisma75 = Columns("SpeSisma75")

            dcSpeSisma80 = Columns("SpeSisma80")

            dcSpeSisma85 = Columns("SpeSisma85")

            dcSpeSisma110 = Columns("SpeSisma110")

            dcSpeSisma110Inc = Columns("SpeSisma110Inc")

            dcSpeSisma90 = Columns("SpeSisma90")

            dcSpeSisma70art119 = Columns("SpeSisma70art119")

            dcSpeEnerg50 = Columns("SpeEnerg50")

            dcSpeEnerg110 = Columns("SpeEnerg110")

            dcSpeEnergAnnoPrec90 = Columns("SpeEnergAnnoPrec90")

            dcSpeEnergAnnoCorr70 = Columns("SpeEnergAnnoCorr70")

            dcBonusVerde = Columns("BonusVerde")

            dcBonusVerdeCond = Columns("BonusVerdeCond")

            dcSpeInfraRicVeicElett = Columns("SpeInfraRicVeicElett")

            dcSpeAcqRicVeicE110 = Columns("SpeAcqRicVeicE110")

            dcSpeAcqRicVeicE70 = Columns("SpeAcqRicVeicE70")

            dcSpeElimBarrArch = Columns("SpeElimBarrArch")

            dcSys_NumArc = Columns("Sys_NumArc")

            dcSys_Identity = Columns("Sys_Identity")

            dcSys_NumDic = Columns("Sys_NumDic")

        End Sub

        Private Sub InitClass()

            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            Me.Columns.Add(dcFLAG)

            dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            Me.Columns.Add(dcDatVar)

            dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            Me.Columns.Add(dcOraVar)

            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Me.Columns.Add(dcFlagEdit)

            dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadre)

            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiaveCustom)

            dcCalc_P = New System.Data.DataColumn("Calc_P", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcCalc_P)

            dcSpeRec = New System.Data.DataColumn("SpeRec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeRec)

            dcSpeImm = New System.Data.DataColumn("SpeImm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeImm)

            dcNumP = New System.Data.DataColumn("NumP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcNumP)

            dcSpeSisma50 = New System.Data.DataColumn("SpeSisma50", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeSisma50)

            dcSpeSisma70 = New System.Data.DataColumn("SpeSisma70", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeSisma70)

            dcSpeSisma75 = New System.Data.DataColumn("SpeSisma75", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeSisma75)

            dcSpeSisma80 = New System.Data.DataColumn("SpeSisma80", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeSisma80)

            dcSpeSisma85 = New System.Data.DataColumn("SpeSisma85", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeSisma85)

            dcSpeSisma110 = New System.Data.DataColumn("SpeSisma110", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeSisma110)

            dcSpeSisma110Inc = New System.Data.DataColumn("SpeSisma110Inc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeSisma110Inc)

            dcSpeSisma90 = New System.Data.DataColumn("SpeSisma90", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeSisma90)

            dcSpeSisma70art119 = New System.Data.DataColumn("SpeSisma70art119", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeSisma70art119)

            dcSpeEnerg50 = New System.Data.DataColumn("SpeEnerg50", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeEnerg50)

            dcSpeEnerg110 = New System.Data.DataColumn("SpeEnerg110", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeEnerg110)

            dcSpeEnergAnnoPrec90 = New System.Data.DataColumn("SpeEnergAnnoPrec90", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeEnergAnnoPrec90)

            dcSpeEnergAnnoCorr70 = New System.Data.DataColumn("SpeEnergAnnoCorr70", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeEnergAnnoCorr70)

            dcBonusVerde = New System.Data.DataColumn("BonusVerde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcBonusVerde)

            dcBonusVerdeCond = New System.Data.DataColumn("BonusVerdeCond", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcBonusVerdeCond)

            dcSpeInfraRicVeicElett = New System.Data.DataColumn("SpeInfraRicVeicElett", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeInfraRicVeicElett)

            dcSpeAcqRicVeicE110 = New System.Data.DataColumn("SpeAcqRicVeicE110", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeAcqRicVeicE110)

            dcSpeAcqRicVeicE70 = New System.Data.DataColumn("SpeAcqRicVeicE70", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeAcqRicVeicE70)

            dcSpeElimBarrArch = New System.Data.DataColumn("SpeElimBarrArch", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcSpeElimBarrArch)

            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(dcSys_NumArc)

            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(dcSys_Identity)

            dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(dcSys_NumDic)

            Constraints.Add(New UniqueConstraint("Uqc750_038", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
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

        Public ReadOnly Property Calc_PColumn() As DataColumn

            Get
                Return dcCalc_P
            End Get

        End Property

        Public ReadOnly Property SpeRecColumn() As DataColumn

            Get
                Return dcSpeRec
            End Get

        End Property

        Public ReadOnly Property SpeImmColumn() As DataColumn

            Get
                Return dcSpeImm
            End Get

        End Property

        Public ReadOnly Property NumPColumn() As DataColumn

            Get
                Return dcNumP
            End Get

        End Property

        Public ReadOnly Property SpeSisma50Column() As DataColumn

            Get
                Return dcSpeSisma50
            End Get

        End Property

        Public ReadOnly Property SpeSisma70Column() As DataColumn

            Get
                Return dcSpeSisma70
            End Get

        End Property

        Public ReadOnly Property SpeSisma75Column() As DataColumn

            Get
                Return dcSpeSisma75
            End Get

        End Property

        Public ReadOnly Property SpeSisma80Column() As DataColumn

            Get
                Return dcSpeSisma80
            End Get

        End Property

        Public ReadOnly Property SpeSisma85Column() As DataColumn

            Get
                Return dcSpeSisma85
            End Get

        End Property

        Public ReadOnly Property SpeSisma110Column() As DataColumn

            Get
                Return dcSpeSisma110
            End Get

        End Property

        Public ReadOnly Property SpeSisma110IncColumn() As DataColumn

            Get
                Return dcSpeSisma110Inc
            End Get

        End Property

        Public ReadOnly Property SpeSisma90Column() As DataColumn

            Get
                Return dcSpeSisma90
            End Get

        End Property

        Public ReadOnly Property SpeSisma70art119Column() As DataColumn

            Get
                Return dcSpeSisma70art119
            End Get

        End Property

        Public ReadOnly Property SpeEnerg50Column() As DataColumn

            Get
                Return dcSpeEnerg50
            End Get

        End Property

        Public ReadOnly Property SpeEnerg110Column() As DataColumn

            Get
                Return dcSpeEnerg110
            End Get

        End Property

        Public ReadOnly Property SpeEnergAnnoPrec90Column() As DataColumn

            Get
                Return dcSpeEnergAnnoPrec90
            End Get

        End Property

        Public ReadOnly Property SpeEnergAnnoCorr70Column() As DataColumn

            Get
                Return dcSpeEnergAnnoCorr70
            End Get

        End Property

        Public ReadOnly Property BonusVerdeColumn() As DataColumn

            Get
                Return dcBonusVerde
            End Get

        End Property

        Public ReadOnly Property BonusVerdeCondColumn() As DataColumn

            Get
                Return dcBonusVerdeCond
            End Get

        End Property

        Public ReadOnly Property SpeInfraRicVeicElettColumn() As DataColumn

            Get
                Return dcSpeInfraRicVeicElett
            End Get

        End Property

        Public ReadOnly Property SpeAcqRicVeicE110Column() As DataColumn

            Get
                Return dcSpeAcqRicVeicE110
            End Get

        End Property

        Public ReadOnly Property SpeAcqRicVeicE70Column() As DataColumn

            Get
                Return dcSpeAcqRicVeicE70
            End Get

        End Property

        Public ReadOnly Property SpeElimBarrArchColumn() As DataColumn

            Get
                Return dcSpeElimBarrArch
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

        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_038Row

            Get
                Return CType(Me.Rows(index), _750_038Row)
            End Get

        End Property

        Public Overrides Function Clone() As System.Data.DataTable

            Dim cln As _750_038DataTable
            cln = CType(MyBase.Clone(), _750_038DataTable)
            cln.InitVars()
            Return cln

        End Function

        Public Function New_750_038Row() As _750_038Row

            Return (CType(Me.NewRow(), _750_038Row))

        End Function

        Public Sub Remove_750_038Row(ByVal row As _750_038Row)

            Me.Rows.Remove(row)

        End Sub

        Public Sub Add_750_038Row(ByVal row As _750_038Row)

            Rows.Add(row)

        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

            Return Me.Rows.GetEnumerator()

        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow

            Return (New _750_038Row(builder))

        End Function

        Protected Overrides Function GetRowType() As System.Type

            Return GetType(_750_038Row)

        End Function


        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_038Row

            Return (CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_038Row))

        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_038Row
        Inherits DataRowBase

        Private dt750_038 As _750_038DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)

            MyBase.New(rb)
            dt750_038 = CType(Me.Table, _750_038DataTable)

        End Sub

        Public Property FLAG() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_038.FLAGColumn), dt750_038.FLAGColumn.ColumnName)
            End Get

            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_038.FLAGColumn), Value, dt750_038.FLAGColumn.ColumnName)
            End Set

        End Property

        Public Property DatVar() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_038.DatVarColumn), dt750_038.DatVarColumn.ColumnName)
            End Get

            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_038.DatVarColumn), Value, dt750_038.DatVarColumn.ColumnName)
            End Set

        End Property

        Public Property OraVar() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_038.OraVarColumn), dt750_038.OraVarColumn.ColumnName)
            End Get

            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_038.OraVarColumn), Value, dt750_038.OraVarColumn.ColumnName)
            End Set

        End Property

        Public Property FlagEdit() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_038.FlagEditColumn), dt750_038.FlagEditColumn.ColumnName)
            End Get

            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_038.FlagEditColumn), Value, dt750_038.FlagEditColumn.ColumnName)
            End Set

        End Property

        Public Property ChiavePadre() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_038.ChiavePadreColumn), dt750_038.ChiavePadreColumn.ColumnName)
            End Get

            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_038.ChiavePadreColumn), Value, dt750_038.ChiavePadreColumn.ColumnName)
            End Set

        End Property

        Public Property ChiaveCustom() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_038.ChiaveCustomColumn), dt750_038.ChiaveCustomColumn.ColumnName)
            End Get

            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_038.ChiaveCustomColumn), Value, dt750_038.ChiaveCustomColumn.ColumnName)
            End Set

        End Property

        Public Property Calc_P() As Short

            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_038.Calc_PColumn), dt750_038.Calc_PColumn.ColumnName)
            End Get

            Set(ByVal Value As Short)

                If Not "0|1".Contains(Value.ToString()) _
                Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_P della tabella 750_038", Value.ToString()))
                Else
                    MyBase.SetField(MyBase.Item(dt750_038.Calc_PColumn), Value, dt750_038.Calc_PColumn.ColumnName)
                End If
            End Set

        End Property

        Public Property SpeRec() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeRecColumn), dt750_038.SpeRecColumn.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeRecColumn), Value, dt750_038.SpeRecColumn.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeRec(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeRecColumn), dt750_038.SpeRecColumn.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeImm() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeImmColumn), dt750_038.SpeImmColumn.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeImmColumn), Value, dt750_038.SpeImmColumn.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeImm(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeImmColumn), dt750_038.SpeImmColumn.ColumnName, bolNegative)
            End Get

        End Property

        Public Property NumP() As Short

            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_038.NumPColumn), dt750_038.NumPColumn.ColumnName)
            End Get

            Set(ByVal Value As Short)
                MyBase.SetField(MyBase.Item(dt750_038.NumPColumn), Value, dt750_038.NumPColumn.ColumnName)
            End Set

        End Property

        Public Property SpeSisma50() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma50Column), dt750_038.SpeSisma50Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeSisma50Column), Value, dt750_038.SpeSisma50Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeSisma50(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma50Column), dt750_038.SpeSisma50Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeSisma70() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma70Column), dt750_038.SpeSisma70Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeSisma70Column), Value, dt750_038.SpeSisma70Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeSisma70(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma70Column), dt750_038.SpeSisma70Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeSisma75() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma75Column), dt750_038.SpeSisma75Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeSisma75Column), Value, dt750_038.SpeSisma75Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeSisma75(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma75Column), dt750_038.SpeSisma75Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeSisma80() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma80Column), dt750_038.SpeSisma80Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeSisma80Column), Value, dt750_038.SpeSisma80Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeSisma80(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma80Column), dt750_038.SpeSisma80Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeSisma85() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma85Column), dt750_038.SpeSisma85Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeSisma85Column), Value, dt750_038.SpeSisma85Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeSisma85(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma85Column), dt750_038.SpeSisma85Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeSisma110() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma110Column), dt750_038.SpeSisma110Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeSisma110Column), Value, dt750_038.SpeSisma110Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeSisma110(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma110Column), dt750_038.SpeSisma110Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeSisma110Inc() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma110IncColumn), dt750_038.SpeSisma110IncColumn.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeSisma110IncColumn), Value, dt750_038.SpeSisma110IncColumn.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeSisma110Inc(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma110IncColumn), dt750_038.SpeSisma110IncColumn.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeSisma90() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma90Column), dt750_038.SpeSisma90Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeSisma90Column), Value, dt750_038.SpeSisma90Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeSisma90(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma90Column), dt750_038.SpeSisma90Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeSisma70art119() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma70art119Column), dt750_038.SpeSisma70art119Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeSisma70art119Column), Value, dt750_038.SpeSisma70art119Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeSisma70art119(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeSisma70art119Column), dt750_038.SpeSisma70art119Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeEnerg50() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeEnerg50Column), dt750_038.SpeEnerg50Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeEnerg50Column), Value, dt750_038.SpeEnerg50Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeEnerg50(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeEnerg50Column), dt750_038.SpeEnerg50Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeEnerg110() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeEnerg110Column), dt750_038.SpeEnerg110Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeEnerg110Column), Value, dt750_038.SpeEnerg110Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeEnerg110(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeEnerg110Column), dt750_038.SpeEnerg110Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeEnergAnnoPrec90() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeEnergAnnoPrec90Column), dt750_038.SpeEnergAnnoPrec90Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeEnergAnnoPrec90Column), Value, dt750_038.SpeEnergAnnoPrec90Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeEnergAnnoPrec90(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeEnergAnnoPrec90Column), dt750_038.SpeEnergAnnoPrec90Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeEnergAnnoCorr70() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeEnergAnnoCorr70Column), dt750_038.SpeEnergAnnoCorr70Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeEnergAnnoCorr70Column), Value, dt750_038.SpeEnergAnnoCorr70Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeEnergAnnoCorr70(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeEnergAnnoCorr70Column), dt750_038.SpeEnergAnnoCorr70Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property BonusVerde() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.BonusVerdeColumn), dt750_038.BonusVerdeColumn.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.BonusVerdeColumn), Value, dt750_038.BonusVerdeColumn.ColumnName)
            End Set

        End Property

        Public ReadOnly Property BonusVerde(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.BonusVerdeColumn), dt750_038.BonusVerdeColumn.ColumnName, bolNegative)
            End Get

        End Property

        Public Property BonusVerdeCond() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.BonusVerdeCondColumn), dt750_038.BonusVerdeCondColumn.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.BonusVerdeCondColumn), Value, dt750_038.BonusVerdeCondColumn.ColumnName)
            End Set

        End Property

        Public ReadOnly Property BonusVerdeCond(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.BonusVerdeCondColumn), dt750_038.BonusVerdeCondColumn.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeInfraRicVeicElett() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeInfraRicVeicElettColumn), dt750_038.SpeInfraRicVeicElettColumn.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeInfraRicVeicElettColumn), Value, dt750_038.SpeInfraRicVeicElettColumn.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeInfraRicVeicElett(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeInfraRicVeicElettColumn), dt750_038.SpeInfraRicVeicElettColumn.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeAcqRicVeicE110() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeAcqRicVeicE110Column), dt750_038.SpeAcqRicVeicE110Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeAcqRicVeicE110Column), Value, dt750_038.SpeAcqRicVeicE110Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeAcqRicVeicE110(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeAcqRicVeicE110Column), dt750_038.SpeAcqRicVeicE110Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeAcqRicVeicE70() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeAcqRicVeicE70Column), dt750_038.SpeAcqRicVeicE70Column.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeAcqRicVeicE70Column), Value, dt750_038.SpeAcqRicVeicE70Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeAcqRicVeicE70(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeAcqRicVeicE70Column), dt750_038.SpeAcqRicVeicE70Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property SpeElimBarrArch() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeElimBarrArchColumn), dt750_038.SpeElimBarrArchColumn.ColumnName, False)
            End Get

            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_038.SpeElimBarrArchColumn), Value, dt750_038.SpeElimBarrArchColumn.ColumnName)
            End Set

        End Property

        Public ReadOnly Property SpeElimBarrArch(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_038.SpeElimBarrArchColumn), dt750_038.SpeElimBarrArchColumn.ColumnName, bolNegative)
            End Get

        End Property

        Public Property Sys_NumArc() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_038.Sys_NumArcColumn), dt750_038.Sys_NumArcColumn.ColumnName)
            End Get

            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_038.Sys_NumArcColumn), Value, dt750_038.Sys_NumArcColumn.ColumnName)
            End Set

        End Property

        Public Property Sys_Identity() As Integer

            Get
                Return MyBase.GetFieldInt(MyBase.Item(dt750_038.Sys_IdentityColumn), dt750_038.Sys_IdentityColumn.ColumnName)
            End Get

            Set(ByVal Value As Integer)
                MyBase.SetField(MyBase.Item(dt750_038.Sys_IdentityColumn), Value, dt750_038.Sys_IdentityColumn.ColumnName)
            End Set

        End Property

        Public Property Sys_NumDic() As Integer

            Get
                Return MyBase.GetFieldInt(MyBase.Item(dt750_038.Sys_NumDicColumn), dt750_038.Sys_NumDicColumn.ColumnName)
            End Get

            Set(ByVal Value As Integer)
                MyBase.SetField(MyBase.Item(dt750_038.Sys_NumDicColumn), Value, dt750_038.Sys_NumDicColumn.ColumnName)
            End Set

        End Property

    End Class

End Class
