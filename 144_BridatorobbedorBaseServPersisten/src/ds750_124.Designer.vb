Imports Bridator.Framework.Base.Serv_DefBase


#Region "DataSet"



<System.Diagnostics.DebuggerStepThrough()> _
<Serializable()> _
Public Class ds750_124
    Inherits DataSetBase

    Private dt750_124 As _750_124DataTable



    Public Sub New()
        Call InitClass()

    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), System.String)

        If strSchema IsNot Nothing Then

            Dim ds As New DataSet()
            Call ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If ds.Tables("750_124") IsNot Nothing Then Me.Tables.Add(New _750_124DataTable(ds.Tables("750_124")))
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Call Me.InitVars()
        Else
            InitClass()
        End If
        Call GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        dt750_124 = CType(Me.Tables("750_124"), _750_124DataTable)
        If dt750_124 IsNot Nothing Then dt750_124.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_124"

        Me.EnforceConstraints = True

        dt750_124 = New _750_124DataTable()
        Me.Tables.Add(dt750_124)


    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function


    Public Function GetTabellaByType(objtype As Type) As DataTableBase
        For Each tabX As DataTable In MyBase.Tables
            If Equals(tabX.GetType, objtype) Then
                Return CType(tabX, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_124() As _750_124DataTable
        Get
            Return dt750_124
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        Dim new750_124 As ds750_124 = CType(MyBase.Clone, ds750_124)
        new750_124.InitVars()
        Return new750_124
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_124DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn

        'PK: Chiavi campi non editabili
        Private dcChiavePadreDic As System.Data.DataColumn
        Private dcChiavePadreCustom As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn

        Private dcN17c33 As System.Data.DataColumn
        Private dcN17c33A As System.Data.DataColumn
        Private dcN17c34 As System.Data.DataColumn
        Private dcN17c34A As System.Data.DataColumn
        Private dcN17c35 As System.Data.DataColumn
        Private dcN17c35A As System.Data.DataColumn
        Private dcN17c36 As System.Data.DataColumn
        Private dcN17c36A As System.Data.DataColumn
        Private dcRipPFTipo As System.Data.DataColumn
        Private dcProvenienza As System.Data.DataColumn
        Private dcProCodFis As System.Data.DataColumn
        Private dcProStato As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn

        Friend Sub New()
            MyBase.New("750_124")

            InitClass()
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
            Me.dcN17c33 = MyBase.Columns("N17c33")
            Me.dcN17c33A = MyBase.Columns("N17c33A")
            Me.dcN17c34 = MyBase.Columns("N17c34")
            Me.dcN17c34A = MyBase.Columns("N17c34A")
            Me.dcN17c35 = MyBase.Columns("N17c35")
            Me.dcN17c35A = MyBase.Columns("N17c35A")
            Me.dcN17c36 = MyBase.Columns("N17c36")
            Me.dcN17c36A = MyBase.Columns("N17c36A")
            Me.dcRipPFTipo = MyBase.Columns("RipPFTipo")
            Me.dcProvenienza = MyBase.Columns("Provenienza")
            Me.dcProCodFis = MyBase.Columns("ProCodFis")
            Me.dcProStato = MyBase.Columns("ProStato")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")


        End Sub

        Private Sub InitClass()


            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(dcFLAG)
            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            Me.Columns.Add(dcDatVar)
            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            Me.Columns.Add(dcOraVar)
            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            Me.Columns.Add(dcFlagEdit)

            'PK: Chiavi campi non editabili
            Me.dcChiavePadreDic = New System.Data.DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadreDic)
            Me.dcChiavePadreCustom = New System.Data.DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadreCustom)
            Me.dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiaveCustom)

            Me.dcN17c33 = New System.Data.DataColumn("N17c33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c33)
            Me.dcN17c33A = New System.Data.DataColumn("N17c33A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c33A)
            Me.dcN17c34 = New System.Data.DataColumn("N17c34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c34)
            Me.dcN17c34A = New System.Data.DataColumn("N17c34A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c34A)
            Me.dcN17c35 = New System.Data.DataColumn("N17c35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c35)
            Me.dcN17c35A = New System.Data.DataColumn("N17c35A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c35A)
            Me.dcN17c36 = New System.Data.DataColumn("N17c36", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c36)
            Me.dcN17c36A = New System.Data.DataColumn("N17c36A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcN17c36A)
            Me.dcRipPFTipo = New System.Data.DataColumn("RipPFTipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcRipPFTipo)
            Me.dcProvenienza = New System.Data.DataColumn("Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcProvenienza)
            Me.dcProCodFis = New System.Data.DataColumn("ProCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProCodFis.MaxLength = 11
            Me.Columns.Add(dcProCodFis)
            Me.dcProStato = New System.Data.DataColumn("ProStato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcProStato)

            Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(dcSys_NumArc)
            Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(dcSys_Identity)
            Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(dcSys_NumDic)

            Dim uk750_124 As System.Data.UniqueConstraint
            uk750_124 = New System.Data.UniqueConstraint("Uqc750_124", New System.Data.DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True)
            Me.Constraints.Add(uk750_124)


        End Sub

        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return dcFLAG
            End Get
        End Property
        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return dcDatVar
            End Get
        End Property
        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return dcOraVar
            End Get
        End Property
        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property


        Public ReadOnly Property ChiavePadreDicColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadreDic
            End Get
        End Property
        Public ReadOnly Property ChiavePadreCustomColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadreCustom
            End Get
        End Property
        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property


        Public ReadOnly Property N17c33Column() As System.Data.DataColumn
            Get
                Return dcN17c33
            End Get
        End Property
        Public ReadOnly Property N17c33AColumn() As System.Data.DataColumn
            Get
                Return dcN17c33A
            End Get
        End Property
        Public ReadOnly Property N17c34Column() As System.Data.DataColumn
            Get
                Return dcN17c34
            End Get
        End Property
        Public ReadOnly Property N17c34AColumn() As System.Data.DataColumn
            Get
                Return dcN17c34A
            End Get
        End Property
        Public ReadOnly Property N17c35Column() As System.Data.DataColumn
            Get
                Return dcN17c35
            End Get
        End Property
        Public ReadOnly Property N17c35AColumn() As System.Data.DataColumn
            Get
                Return dcN17c35A
            End Get
        End Property
        Public ReadOnly Property N17c36Column() As System.Data.DataColumn
            Get
                Return dcN17c36
            End Get
        End Property
        Public ReadOnly Property N17c36AColumn() As System.Data.DataColumn
            Get
                Return dcN17c36A
            End Get
        End Property
        Public ReadOnly Property RipPFTipoColumn() As System.Data.DataColumn
            Get
                Return dcRipPFTipo
            End Get
        End Property
        Public ReadOnly Property ProvenienzaColumn() As System.Data.DataColumn
            Get
                Return dcProvenienza
            End Get
        End Property
        Public ReadOnly Property ProCodFisColumn() As System.Data.DataColumn
            Get
                Return dcProCodFis
            End Get
        End Property
        Public ReadOnly Property ProStatoColumn() As System.Data.DataColumn
            Get
                Return dcProStato
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property


        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_124Row
            Get
                Return CType(MyBase.Rows(index), _750_124Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim dt750_124 As _750_124DataTable = CType(MyBase.Clone(), _750_124DataTable)
            dt750_124.InitVars()
            Return dt750_124
        End Function

        Public Function New_750_124Row() As _750_124Row
            Return CType(MyBase.NewRow, _750_124Row)
        End Function

        Public Sub Remove_750_124Row(ByVal row As _750_124Row)
            MyBase.Rows.Remove(row)
        End Sub

        Public Sub Add_750_124Row(ByVal row As _750_124Row)
            MyBase.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As DataRow
            Return New _750_124Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_124Row)
        End Function


        Public Overloads Function FindByKey(ChiavePadreDic As String, ChiavePadreCustom As String, ChiaveCustom As String, Sys_NumArc As String, Sys_Identity As Integer) As _750_124Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_124Row)
        End Function


    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_124Row
        Inherits DataRowBase


        Private dt750_124 As _750_124DataTable


        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_124 = CType(MyBase.Table, _750_124DataTable)

        End Sub

        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_124.FLAGColumn), dt750_124.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_124.FLAGColumn), Value, dt750_124.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_124.DatVarColumn), dt750_124.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_124.DatVarColumn), Value, dt750_124.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_124.OraVarColumn), dt750_124.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_124.OraVarColumn), Value, dt750_124.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_124.FlagEditColumn), dt750_124.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_124.FlagEditColumn), Value, dt750_124.FlagEditColumn.ColumnName)
            End Set
        End Property


        Public Property ChiavePadreDic() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_124.ChiavePadreDicColumn), dt750_124.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_124.ChiavePadreDicColumn), Value, dt750_124.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property
        Public Property ChiavePadreCustom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_124.ChiavePadreCustomColumn), dt750_124.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_124.ChiavePadreCustomColumn), Value, dt750_124.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_124.ChiaveCustomColumn), dt750_124.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_124.ChiaveCustomColumn), Value, dt750_124.ChiaveCustomColumn.ColumnName)
            End Set
        End Property


        Public Property N17c33() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_124.N17c33Column), dt750_124.N17c33Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(MyBase.Item(dt750_124.N17c33Column), Value, dt750_124.N17c33Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c33(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_124.N17c33Column), dt750_124.N17c33Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c33A() As Int16
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_124.N17c33AColumn), dt750_124.N17c33AColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                If Not "0|1|2|3".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c33A della tabella 750_124", Value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(dt750_124.N17c33AColumn), Value, dt750_124.N17c33AColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property N17c34() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_124.N17c34Column), dt750_124.N17c34Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(MyBase.Item(dt750_124.N17c34Column), Value, dt750_124.N17c34Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c34(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_124.N17c34Column), dt750_124.N17c34Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c34A() As Int16
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_124.N17c34AColumn), dt750_124.N17c34AColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                If Not "0|1|2|3".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c34A della tabella 750_124", Value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(dt750_124.N17c34AColumn), Value, dt750_124.N17c34AColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property N17c35() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_124.N17c35Column), dt750_124.N17c35Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(MyBase.Item(dt750_124.N17c35Column), Value, dt750_124.N17c35Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c35(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_124.N17c35Column), dt750_124.N17c35Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c35A() As Int16
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_124.N17c35AColumn), dt750_124.N17c35AColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                If Not "0|1|2|3".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c35A della tabella 750_124", Value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(dt750_124.N17c35AColumn), Value, dt750_124.N17c35AColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property N17c36() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_124.N17c36Column), dt750_124.N17c36Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(MyBase.Item(dt750_124.N17c36Column), Value, dt750_124.N17c36Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c36(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_124.N17c36Column), dt750_124.N17c36Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c36A() As Int16
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_124.N17c36AColumn), dt750_124.N17c36AColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                If Not "0|1|2".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c36A della tabella 750_124", Value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(dt750_124.N17c36AColumn), Value, dt750_124.N17c36AColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property RipPFTipo() As Int16
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_124.RipPFTipoColumn), dt750_124.RipPFTipoColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                If Not "0|30|31|32|33".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RipPFTipo della tabella 750_124", Value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(dt750_124.RipPFTipoColumn), Value, dt750_124.RipPFTipoColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property Provenienza() As Int16
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_124.ProvenienzaColumn), dt750_124.ProvenienzaColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                If Not "0|1".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_124", Value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(dt750_124.ProvenienzaColumn), Value, dt750_124.ProvenienzaColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property ProCodFis() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_124.ProCodFisColumn), dt750_124.ProCodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_124.ProCodFisColumn), Value, dt750_124.ProCodFisColumn.ColumnName)
            End Set
        End Property
        Public Property ProStato() As Int16
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_124.ProStatoColumn), dt750_124.ProStatoColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(MyBase.Item(dt750_124.ProStatoColumn), Value, dt750_124.ProStatoColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_124.Sys_NumArcColumn), dt750_124.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_124.Sys_NumArcColumn), Value, dt750_124.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(dt750_124.Sys_IdentityColumn), dt750_124.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(MyBase.Item(dt750_124.Sys_IdentityColumn), Value, dt750_124.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(dt750_124.Sys_NumDicColumn), dt750_124.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(MyBase.Item(dt750_124.Sys_NumDicColumn), Value, dt750_124.Sys_NumDicColumn.ColumnName)
            End Set
        End Property


    End Class
#End Region


End Class
